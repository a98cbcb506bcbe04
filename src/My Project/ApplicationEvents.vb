Namespace My

    'Under Mono, DataGridView never raises CellContentDoubleClick, the event that several screens act on
    '(closing a period, printing an invoice, viewing an entry): there, a double-click on a grid's cell is
    'handed on to it.
    'Under Mono, too, a message box shown from a field's LostFocus takes the focus from the field the user went
    'to, raising that field's LostFocus, and when it closes the main window hands the focus back through the
    'screen itself, raising the first field's LostFocus again (its check and message then come back without end).
    'Neither is a move of the user's: there, such a LostFocus is not handed to the screen's handlers.
    'A modal dialog left undisposed holds the message boxes it showed as owned windows, and Mono's Form.Dispose(False)
    'removes them with a layout on the finalizer thread: dialogs are not finalized there.
    Partial Friend Class MyApplication

        Private ReadOnly Enlazados As New HashSet(Of Control)
        Private ReadOnly Foco As Reflection.MethodInfo = Type.GetType("System.Windows.Forms.XplatUI, System.Windows.Forms")?.GetMethod("GetFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Private ReadOnly ListaEventos As Reflection.PropertyInfo = GetType(System.ComponentModel.Component).GetProperty("Events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Private ReadOnly Clave As Object = GetType(Control).GetField("LostFocusEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)?.GetValue(Nothing)

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Type.GetType("Mono.Runtime") IsNot Nothing Then AddHandler System.Windows.Forms.Application.Idle, AddressOf EnlazaControles
        End Sub

        Private Sub EnlazaControles(sender As Object, e As EventArgs)
            For Each Forma As Form In System.Windows.Forms.Application.OpenForms
                If Forma.Modal Then GC.SuppressFinalize(Forma)
                For Each Hijo As Control In Controles(Forma)
                    If Enlazados.Add(Hijo) Then
                        If TypeOf Hijo Is DataGridView Then AddHandler CType(Hijo, DataGridView).CellDoubleClick, AddressOf PasaDobleClic
                        GuardaLostFocus(Hijo)
                        AddHandler Hijo.Disposed, Sub() Enlazados.Remove(Hijo)
                    End If
                Next
            Next
        End Sub

        Private Iterator Function Controles(Padre As Control) As IEnumerable(Of Control)
            For Each Hijo As Control In Padre.Controls
                Yield Hijo
                For Each Nieto In Controles(Hijo)
                    Yield Nieto
                Next
            Next
        End Function

        Private Sub PasaDobleClic(sender As Object, e As DataGridViewCellEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                GetType(DataGridView).GetMethod("OnCellContentDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(sender, {e})
            End If
        End Sub

        'The field's LostFocus handlers run once the focus has settled, and only when it has gone neither back to the field,
        'nor to its own screen, nor into a message box.
        Private Sub GuardaLostFocus(Campo As Control)
            Dim Eventos = CType(ListaEventos.GetValue(Campo), System.ComponentModel.EventHandlerList)
            Dim Manejadores = CType(Eventos(Clave), EventHandler)
            If Manejadores Is Nothing Then Return
            Eventos.RemoveHandler(Clave, Manejadores)
            Eventos.AddHandler(Clave, New EventHandler(Sub(s, e) Campo.BeginInvoke(New Action(Sub()
                                                                                                  If Campo.IsDisposed Then Return
                                                                                                  Dim Nuevo As Control = Control.FromChildHandle(CType(Foco.Invoke(Nothing, Nothing), IntPtr))
                                                                                                  If Nuevo Is Nothing OrElse Nuevo IsNot Campo AndAlso Nuevo IsNot Campo.FindForm() AndAlso Nuevo.FindForm()?.GetType().Name <> "MessageBoxForm" Then Manejadores(s, e)
                                                                                              End Sub))))
        End Sub

    End Class
End Namespace
