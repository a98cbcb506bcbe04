Imports System.Data.SqlClient

'Journal entries: capture (header, lines, totals), posting, un-posting, copy, import and the
'look-ups the entry screens share.
Partial Module Conexiones

    'Rows touched by the last statement of a screen that keeps no count of its own.
    Public RecAfe As Long

    'Runs a stored procedure of the database inside Transa (or none); errors reach the caller.
    Private Sub LlamaSP(ByVal Nombre As String, ByVal Transa As SqlTransaction, ByVal ParamArray Pares() As Object)
        Dim Cmd As New SqlCommand(Nombre, Glb_cnnServer, Transa) With {.CommandType = CommandType.StoredProcedure}
        AgregaParametros(Cmd, Pares)
        Cmd.ExecuteNonQuery()
    End Sub

    'The same, showing the database's reason and answering False when it refuses.
    Private Function EjecutaSP(ByVal Nombre As String, ByVal ParamArray Pares() As Object) As Boolean
        Try
            LlamaSP(Nombre, Nothing, Pares)
            Return True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Nombre)
            Return False
        End Try
    End Function

    Private Function Num(ByVal Valor As Object) As Decimal
        Return If(IsNumeric(Valor), CDec(Valor), 0D)
    End Function

    'Takes the series' next folio inside Transa. A missing or inactive series stops the operation.
    Private Function SiguienteFolio(ByVal Empresa As String, ByVal Serie As String, ByVal Transa As SqlTransaction) As Long
        Dim Cmd As New SqlCommand("Select Folio, Estatus From Series Where id_empresa = @Empresa And Serie = @Serie", Glb_cnnServer, Transa)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        Cmd.Parameters.AddWithValue("@Serie", Trim(Serie))
        Dim Datos As New DataTable
        Call New SqlDataAdapter(Cmd).Fill(Datos)
        If Datos.Rows.Count = 0 Then Throw New ApplicationException("La serie de pólizas '" & Serie & "' no existe para la empresa '" & Empresa & "'.")
        If UCase(Trim(Datos.Rows(0)("Estatus") & "")) = "INACTIVO" Then Throw New ApplicationException("La serie de pólizas '" & Serie & "' está inactiva.")
        Dim Folio As Long = CLng(Num(Datos.Rows(0)("Folio"))) + 1
        Cmd = New SqlCommand("Update Series Set Folio = @Folio Where id_empresa = @Empresa And Serie = @Serie", Glb_cnnServer, Transa)
        Cmd.Parameters.AddWithValue("@Folio", Folio)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        Cmd.Parameters.AddWithValue("@Serie", Trim(Serie))
        Cmd.ExecuteNonQuery()
        Return Folio
    End Function

    'Writes the header of a new captured entry under the series' next folio and returns its key.
    'Series "*" takes its number from the branch autonumber (its 5th character on).
    Private Function NuevaPolizaCaptura(ByVal Empresa As String, ByVal Fecha As Date, ByVal Serie As String, ByVal Concepto As String,
                                        ByVal NomCheque As String, ByVal ImpCheque As String, ByVal Cifra As String, ByVal Referencia As String,
                                        ByVal AutoNumSuc As String, ByVal MovOrigen As String, ByVal TablaOrigen As String,
                                        ByVal Transa As SqlTransaction) As String
        Dim Numero As Long = If(Trim(Serie) = "*", CLng(Val(Mid(AutoNumSuc, 5))), SiguienteFolio(Empresa, Serie, Transa))
        Dim Poliza As String = FormaPoliza(Trim(Empresa), "", Format(Fecha, "yyyyMMdd"), Trim(Serie), Format(Numero, "000000"), Nothing)
        If Inserta_PolizasCapturaOFI(Trim(Empresa), Format(Fecha, "yyyy/MM/dd"), Trim(Serie), CStr(Numero), Poliza, Format(Fecha, "yyyyMM"), "0",
                                     Concepto, "0", "0", Trim(Glb_Usuario), Format(Date.Today, "yyyy/MM/dd"), "CAPTURA", NomCheque, ImpCheque,
                                     Cifra, Format(Now, "yyyy/MM/dd HH:mm:ss"), Referencia, AutoNumSuc, "", MovOrigen, TablaOrigen, Transa) <= 0 Then
            Throw New ApplicationException("No se grabó el encabezado de la póliza " & Poliza & ".")
        End If
        Return Poliza
    End Function

    'New captured entry from frmCtbPoliza: 0 company, 2 date, 3 series, 4 concept, 5 cheque name,
    '6 cheque amount, 7 control figure, 8 reference, 9 branch autonumber, 10 origin movement,
    '11 origin table. Answers (0) the new key and (1) "0", or (1) "1" and (2) the reason.
    Public Function CONTA_Insertar_Poliza_Captura(ByVal Pol() As String) As String()
        Dim Res() As String = {"", "1", "", "", ""}
        Dim Transa As SqlTransaction = Nothing
        Try
            Transa = Glb_cnnServer.BeginTransaction
            Res(0) = NuevaPolizaCaptura(Pol(0), CDate(Pol(2)), Pol(3), Pol(4), Pol(5), Pol(6), Pol(7), Pol(8), Pol(9), Pol(10), Pol(11), Transa)
            Transa.Commit()
            Res(1) = "0"
        Catch ex As Exception
            If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
            Res(2) = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Póliza en Captura")
        End Try
        Return Res
    End Function

    'Header changes from frmCtbPoliza: 0 entry's key, 1 date, 3 concept, 4 cheque name, 5 cheque
    'amount, 7 control figure, 8 reference, 9 branch autonumber. A new date gives a new key,
    'answered in (0).
    Public Function CONTA_Modificar_Poliza_Captura(ByVal Pol() As String) As String()
        Dim Res() As String = {"", "1", "", "", ""}
        Dim Ant As DataTable = TraeTabla("Select id_empresa, Serie, Numero From PolizasCaptura Where Poliza = @Poliza", "@Poliza", Trim(Pol(0)))
        If Ant.Rows.Count = 0 Then
            Res(2) = "La póliza " & Pol(0) & " no está en captura."
            MsgBox(Res(2), MsgBoxStyle.Critical, "Póliza en Captura")
            Return Res
        End If
        Dim Fecha As Date = CDate(Pol(1))
        Dim Poliza As String = FormaPoliza(Trim(Ant.Rows(0)("id_empresa")), "", Format(Fecha, "yyyyMMdd"), Trim(Ant.Rows(0)("Serie")),
                                           Format(CLng(Ant.Rows(0)("Numero")), "000000"), Nothing)
        If EjecutaSP("CONTA_Modificar_Poliza_Captura", "@PolizaAnt", Trim(Pol(0)), "@Poliza", Poliza, "@Fecha", Fecha, "@Concepto", Pol(3),
                     "@NomCheque", Pol(4), "@ImpCheque", Num(Pol(5)), "@Cifra", Num(Pol(7)), "@Referencia", Pol(8),
                     "@AutoNumSuc", Pol(9), "@Usuario", Trim(Glb_Usuario)) Then
            Res(0) = Poliza
            Res(1) = "0"
        End If
        Return Res
    End Function

    'Replaces the lines of a saved captured entry with the grid's (imported from a workbook):
    'account, branch (Sucursal when blank), name, debit, credit, concept, reference, sublibro.
    Public Function CONTA_SP_ImportarPolizaCaptura(ByVal Empresa As String, ByVal Sucursal As String, ByVal Usuario As String,
                                                   ByVal Poliza As String, ByVal Grid As DataGridView) As Boolean
        If Trim(Poliza) = "" Then
            MsgBox("Grabe primero la póliza y después importe sus asientos.", MsgBoxStyle.Exclamation, "Importar Póliza")
            Return False
        End If
        Dim Transa As SqlTransaction = Nothing
        Try
            Transa = Glb_cnnServer.BeginTransaction
            Dim Cmd As New SqlCommand("Delete From PolizasCapturaDet Where id_empresa = @Empresa And Poliza = @Poliza", Glb_cnnServer, Transa)
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Poliza", Trim(Poliza))
            Cmd.ExecuteNonQuery()
            Dim Renglon As Integer = 0
            For Each Fila As DataGridViewRow In Grid.Rows
                Dim C As Func(Of Integer, String) = Function(i) Trim(Fila.Cells(i).Value & "")
                If Fila.IsNewRow OrElse C(1) = "" Then Continue For
                Renglon += 1
                LlamaSP("CONTA_SP_ImportarPolizaCaptura", Transa, "@Id_Empresa", Trim(Empresa), "@Id_Sucursal", If(C(2) = "", Trim(Sucursal), C(2)),
                        "@Poliza", Trim(Poliza), "@Renglon", Renglon, "@Id_CuentaCtb", C(1), "@NomCuenta", C(3), "@Debe", Num(C(4)),
                        "@Haber", Num(C(5)), "@Concepto", C(6), "@Referencia", C(7), "@Sublibro", C(8), "@NomSublibro", C(9))
            Next
            Cmd = New SqlCommand("Update PolizasCaptura Set Usuario = @Usuario Where id_empresa = @Empresa And Poliza = @Poliza", Glb_cnnServer, Transa)
            Cmd.Parameters.AddWithValue("@Usuario", Trim(Usuario))
            Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd.Parameters.AddWithValue("@Poliza", Trim(Poliza))
            Cmd.ExecuteNonQuery()
            If Not pubTotalizaPoliza(Poliza, False, "0", Transa) Then Throw New ApplicationException("No se pudieron totalizar los asientos.")
            Transa.Commit()
            MsgBox("Se importaron " & Renglon & " asientos a la póliza " & Poliza & ".", MsgBoxStyle.Information, "Importar Póliza")
            Return True
        Catch ex As Exception
            If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Importar Póliza")
            Return False
        End Try
    End Function

    'Recomputes an entry's line count, debits, credits and status inside Transa: CAPTURA without
    'lines, AGREGAR when balanced (and equal to a nonzero control figure), else DESCUADRE.
    Public Function pubTotalizaPoliza(ByVal Poliza As String, ByVal Actualizada As Boolean, ByVal Cifra As String, ByVal Transa As SqlTransaction) As Boolean
        Try
            Dim Tabla As String = If(Actualizada, "Polizas", "PolizasCaptura")
            Dim Cmd As New SqlCommand("Select Count(*) As N, Coalesce(Sum(Debe),0) As D, Coalesce(Sum(Haber),0) As H From " & Tabla & "Det Where Poliza = @Poliza", Glb_cnnServer, Transa)
            Cmd.Parameters.AddWithValue("@Poliza", Trim(Poliza))
            Dim Totales As New DataTable
            Call New SqlDataAdapter(Cmd).Fill(Totales)
            Dim N As Integer = CInt(Totales.Rows(0)("N")), D As Decimal = CDec(Totales.Rows(0)("D")), H As Decimal = CDec(Totales.Rows(0)("H"))
            Dim Estatus As String = If(N = 0, "CAPTURA", If(D = H AndAlso (Num(Cifra) = 0 OrElse Num(Cifra) = D), "AGREGAR", "DESCUADRE"))
            If Actualizada Then Estatus = "ACTUALIZADA"
            Cmd = New SqlCommand("Update " & Tabla & " Set Renglones = @N, Debe = @D, Haber = @H, Estatus = @Estatus, Fum = @Fum Where Poliza = @Poliza", Glb_cnnServer, Transa)
            Cmd.Parameters.AddWithValue("@N", N)
            Cmd.Parameters.AddWithValue("@D", D)
            Cmd.Parameters.AddWithValue("@H", H)
            Cmd.Parameters.AddWithValue("@Estatus", Estatus)
            Cmd.Parameters.AddWithValue("@Fum", Now)
            Cmd.Parameters.AddWithValue("@Poliza", Trim(Poliza))
            Return Cmd.ExecuteNonQuery() > 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Totalizar Póliza")
            Return False
        End Try
    End Function

    'Posts a captured entry (lines to Polizas/PolizasDet, amounts to the balances); the database
    'refuses an unbalanced entry or one with unknown or non-postable accounts.
    Public Function SP_ActualizaPoliza(ByVal Empresa As String, ByVal Poliza As String) As Boolean
        Return EjecutaSP("SP_ActualizaPoliza", "@Id_Empresa", Trim(Empresa), "@Poliza", Trim(Poliza))
    End Function

    'Un-posts: the amounts leave the balances and the entry returns to capture.
    Public Function SP_DesactualizaPoliza(ByVal Empresa As String, ByVal Poliza As String) As Boolean
        Return EjecutaSP("SP_DesactualizaPoliza", "@Id_Empresa", Trim(Empresa), "@Poliza", Trim(Poliza))
    End Function

    Public Function SP_EliminarPolizaCaptura(ByVal Empresa As String, ByVal Poliza As String) As Boolean
        Return EjecutaSP("SP_EliminarPolizaCaptura", "@Id_Empresa", Trim(Empresa), "@Poliza", Trim(Poliza))
    End Function

    'Copies a posted entry into capture, in its series' next folio, with a new date and concept.
    Public Function SP_Copiar_Poliza(ByVal Empresa As String, ByVal Poliza As String, ByVal Concepto As String, ByVal Fecha As String) As Boolean
        Dim Origen As DataTable = TraeTabla("Select Serie From Polizas Where id_empresa = @Empresa And Poliza = @Poliza", "@Empresa", Trim(Empresa), "@Poliza", Trim(Poliza))
        If Origen.Rows.Count = 0 Then
            MsgBox("La póliza " & Poliza & " no está actualizada en la empresa " & Empresa & ".", MsgBoxStyle.Critical, "Copiar Póliza")
            Return False
        End If
        Dim Dia As Date = If(IsDate(Fecha), CDate(Fecha), Date.Today)
        Dim Transa As SqlTransaction = Nothing
        Try
            Transa = Glb_cnnServer.BeginTransaction
            Dim Serie As String = Trim(Origen.Rows(0)("Serie"))
            Dim Numero As Long = SiguienteFolio(Empresa, Serie, Transa)
            Dim Nueva As String = FormaPoliza(Trim(Empresa), "", Format(Dia, "yyyyMMdd"), Serie, Format(Numero, "000000"), Nothing)
            LlamaSP("SP_Copiar_Poliza", Transa, "@Id_Empresa", Trim(Empresa), "@Poliza", Trim(Poliza), "@PolizaNueva", Nueva, "@Numero", Numero,
                    "@Fecha", Dia, "@Concepto", Trim(Concepto), "@Usuario", Trim(Glb_Usuario))
            Transa.Commit()
            MsgBox("La póliza " & Poliza & " se copió en la póliza en captura " & Nueva & ".", MsgBoxStyle.Information, "Copiar Póliza")
            Return True
        Catch ex As Exception
            If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Copiar Póliza")
            Return False
        End Try
    End Function

    'The folio the series would give next (nothing is taken); 0 when the series does not exist.
    Public Function TraerNumPoliza(ByVal Empresa As String, ByVal Serie As String) As String
        Dim Datos As DataTable = TraeTabla("Select Folio From Series Where id_empresa = @Empresa And Serie = @Serie", "@Empresa", Trim(Empresa), "@Serie", Trim(Serie))
        Return CStr(If(Datos.Rows.Count = 0, 0, CLng(Num(Datos.Rows(0)("Folio"))) + 1))
    End Function

    'Selects the combo item whose text is Texto.
    Public Sub SeleccionarValorconTexto(ByVal Combo As ComboBox, ByVal Texto As String)
        For i As Integer = 0 To Combo.Items.Count - 1
            If Trim(Combo.GetItemText(Combo.Items(i))) = Trim(Texto) Then
                Combo.SelectedIndex = i
                Exit Sub
            End If
        Next
        If Combo.DropDownStyle <> ComboBoxStyle.DropDownList Then Combo.Text = Trim(Texto)
    End Sub

    'Number for the next line of a captured entry.
    Public Function NumRenglonPoliza(ByVal Poliza As String) As Long
        Return CLng(TraeTabla("Select Coalesce(Max(Renglon),0) + 1 As R From PolizasCapturaDet Where Poliza = @Poliza", "@Poliza", Trim(Poliza)).Rows(0)("R"))
    End Function

    'Sum of the debits (Columna "DEBE") or credits ("HABER") of a captured entry.
    Public Function TotalDebeHaberPolizaCaptura(ByVal Empresa As String, ByVal Poliza As String, ByVal Columna As String) As Decimal
        Dim Campo As String = If(UCase(Trim(Columna)) = "HABER", "Haber", "Debe")
        Return CDec(TraeTabla("Select Coalesce(Sum(" & Campo & "),0) As T From PolizasCapturaDet Where id_empresa = @Empresa And Poliza = @Poliza",
                              "@Empresa", Trim(Empresa), "@Poliza", Trim(Poliza)).Rows(0)("T"))
    End Function

    'How many posted entries have this key.
    Public Function ExistePoliza(ByVal Poliza As String) As Integer
        Return CInt(TraeTabla("Select Count(*) As N From Polizas Where Poliza = @Poliza", "@Poliza", Trim(Poliza)).Rows(0)("N"))
    End Function

    'Inserts a captured entry's header inside Transa; answers the rows written.
    Public Function Inserta_PolizasCapturaOFI(ByVal Empresa As String, ByVal Fecha As String, ByVal Serie As String, ByVal Numero As String,
                                              ByVal Poliza As String, ByVal Periodo As String, ByVal Renglones As String, ByVal Concepto As String,
                                              ByVal Debe As String, ByVal Haber As String, ByVal Usuario As String, ByVal FechaCap As String,
                                              ByVal Estatus As String, ByVal NomCheque As String, ByVal ImpCheque As String, ByVal Cifra As String,
                                              ByVal Fum As String, ByVal Referencia As String, ByVal AutoNumSuc As String, ByVal Folio_Aclaracion As String,
                                              ByVal MovimientoOrigen As String, ByVal TablaOrigen As String, ByVal Transa As SqlTransaction) As Integer
        Dim Cmd As New SqlCommand("Insert Into PolizasCaptura (id_empresa, fecha, serie, numero, poliza, periodo, renglones, concepto, debe, haber, " &
            "usuario, fechacap, estatus, nomcheque, impcheque, cifra, fum, referencia, autonumsuc, folio_aclaracion, movimientoorigen, tablaorigen) " &
            "Values (@Empresa, @Fecha, @Serie, @Numero, @Poliza, @Periodo, @Renglones, @Concepto, @Debe, @Haber, @Usuario, @FechaCap, @Estatus, " &
            "@NomCheque, @ImpCheque, @Cifra, @Fum, @Referencia, @AutoNumSuc, @Folio_Aclaracion, @MovimientoOrigen, @TablaOrigen)", Glb_cnnServer, Transa)
        Dim Valores() As Object = {"@Empresa", Empresa, "@Fecha", CDate(Fecha), "@Serie", Serie, "@Numero", CLng(Num(Numero)), "@Poliza", Poliza,
            "@Periodo", Periodo, "@Renglones", CInt(Num(Renglones)), "@Concepto", Concepto, "@Debe", Num(Debe), "@Haber", Num(Haber),
            "@Usuario", Usuario, "@FechaCap", CDate(FechaCap), "@Estatus", Estatus, "@NomCheque", NomCheque, "@ImpCheque", Num(ImpCheque),
            "@Cifra", Num(Cifra), "@Fum", CDate(Fum), "@Referencia", Referencia, "@AutoNumSuc", AutoNumSuc, "@Folio_Aclaracion", Folio_Aclaracion,
            "@MovimientoOrigen", MovimientoOrigen, "@TablaOrigen", TablaOrigen}
        For i As Integer = 0 To Valores.Length - 2 Step 2
            Cmd.Parameters.AddWithValue(Valores(i), If(Valores(i + 1), ""))
        Next
        Return Cmd.ExecuteNonQuery()
    End Function

    'Inserts a captured entry's line from a list of SQL values already quoted by the caller, in the
    'order of the columns below.
    Public Function Inserta_PolizasCapturaDetOFI(ByVal Valores As String, ByVal Transa As SqlTransaction) As Integer
        Dim Cmd As New SqlCommand("Insert Into PolizasCapturaDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, " &
            "id_cuentactb, nomcuenta, concepto, id_cuentactb2, nomcuenta2, concepto2, debe, haber, referencia, autonumsuc) Values (" & Valores & ")",
            Glb_cnnServer, Transa)
        Return Cmd.ExecuteNonQuery()
    End Function

End Module
