''' <summary>
''' Collects five budget amounts for a movement and concept and sends them, with those two
''' identifiers, as a nine-slot string array to CONTA_SPR_FlujoPresupestoxConcepto. A returned first
''' element whose Val is zero counts as success: the form shows a confirmation, zeroes the amounts
''' and closes. Any other value shows a failure message and leaves the form open with the entered
''' values. The close button also calls reset before closing. Each amount box hands its keystrokes
''' to Solo_Numeros.
''' </summary>
Public Class eeff_AplicaPresupuestoConcepto

    Private Sub btnCierraPnlAplica_Click(sender As Object, e As EventArgs) Handles btnCierraPnlAplica.Click
        reset()
        Me.Close()
    End Sub

    Public Sub reset()
        txtPresupuesto1.Text = FormatNumber(0, 2)
        txtPresupuesto2.Text = FormatNumber(0, 2)
        txtPresupuesto3.Text = FormatNumber(0, 2)
        txtPresupuesto4.Text = FormatNumber(0, 2)
        txtPresupuesto5.Text = FormatNumber(0, 2)

    End Sub

    Private Sub eeff_AplicaPresupuestoConcepto_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub PresupuestoxConcepto()
        ' Any runtime error, including one raised inside CONTA_SPR_FlujoPresupestoxConcepto, jumps
        ' to L0 and is shown with its number and description instead of propagating.
        On Error GoTo L0

        ' Exits without a message when the movement or concept box is empty or holds only spaces.
        If Len(Trim(txtMovimiento.Text)) <= 0 OrElse Len(Trim(txtId_Concepto.Text)) <= 0 Then Exit Sub

        ' Slots 7 and 8 are never filled here and stay Nothing. The amounts are passed as the
        ' displayed text, such as the two-decimal text FormatNumber produces in reset.
        Dim arrPresupuesto(0 To 8) As String
        Dim arrResultado(0 To 4) As String

        arrPresupuesto(0) = txtMovimiento.Text
        arrPresupuesto(1) = txtId_Concepto.Text

        arrPresupuesto(2) = txtPresupuesto1.Text
        arrPresupuesto(3) = txtPresupuesto2.Text
        arrPresupuesto(4) = txtPresupuesto3.Text
        arrPresupuesto(5) = txtPresupuesto4.Text
        arrPresupuesto(6) = txtPresupuesto5.Text


        ' The returned array replaces arrResultado, so its declared size does not limit the
        ' result.
        arrResultado = CONTA_SPR_FlujoPresupestoxConcepto(arrPresupuesto)

        If Val(arrResultado(0)) = 0 Then
            MsgBox("El Presupuesto para " & Trim(lblConcepto.Text) & "   ha sido registrado Correctamente", vbInformation, "Reprogramacion de Pagos")
            Me.Cursor = Cursors.Default
            reset()
            Me.Close()
        Else
            MsgBox("La Proyeccion del Documento no pudo registrarse Correctamente, verifique informacion e intente nuevamente ", vbInformation, "Proyeccion Cobranza")
            Exit Sub
        End If

        Exit Sub
L0:
        MsgBox(Err.Number & " " & Err.Description, vbCritical, "Error al Presupuestar Concepto")

    End Sub


    Private Sub btnAplicaProyDoc_Click(sender As Object, e As EventArgs) Handles btnAplicaProyDoc.Click
        PresupuestoxConcepto()
    End Sub

    Private Sub txtPresupuesto1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPresupuesto1.KeyPress
        Call Solo_Numeros(e)
    End Sub

    Private Sub txtPresupuesto2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPresupuesto2.KeyPress
        Call Solo_Numeros(e)
    End Sub

    Private Sub txtPresupuesto3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPresupuesto3.KeyPress
        Call Solo_Numeros(e)
    End Sub

    Private Sub txtPresupuesto4_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPresupuesto4.KeyPress
        Call Solo_Numeros(e)
    End Sub

    Private Sub txtPresupuesto5_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtPresupuesto5.KeyPress
        Call Solo_Numeros(e)
    End Sub

    Private Sub pnlAplicar_Paint(sender As Object, e As PaintEventArgs) Handles pnlAplicar.Paint

    End Sub

End Class
