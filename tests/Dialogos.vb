Imports System.Reflection

'Answers the modal message boxes that the screens show while a test drives them: a timer on the
'test's thread finds the open message box, keeps its title and text in Mensajes and closes it with Respuesta.
Public Module Dialogos

    Public Respuesta As MsgBoxResult = MsgBoxResult.Ok
    Public ReadOnly Mensajes As New List(Of String)
    Private WithEvents Reloj As Timer

    Public Sub Iniciar()
        Mensajes.Clear()
        Respuesta = MsgBoxResult.Ok
        If Reloj IsNot Nothing Then Reloj.Dispose()
        Reloj = New Timer With {.Interval = 50}
        Reloj.Start()
    End Sub

    Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
        For Each Ventana As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Ventana.GetType().Name = "MessageBoxForm" AndAlso Ventana.Visible Then
                Dim Campo As FieldInfo = Ventana.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Mensajes.Add(Ventana.Text & ": " & If(Campo Is Nothing, "", CStr(Campo.GetValue(Ventana))))
                Ventana.DialogResult = CType(Respuesta, DialogResult)
            End If
        Next
    End Sub

End Module
