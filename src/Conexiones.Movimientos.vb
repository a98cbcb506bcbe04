Imports System.Data.SqlClient

'Entries generated from the sales, customer and warehouse movements of a period: the
'SP_GeneraPre_Poliza* listings and the generation of the captured entries from them.
Partial Module Conexiones

    'The series a module uses for a movement type (Series.Modulo / Series.Concepto); "" when none.
    Public Function pubTraerSeriePoliza(ByVal Modulo As String, ByVal Concepto As String) As String
        ' Looks up the company in use (Glb_Id_Empresa), not a company passed in. When several
        ' series match, the ordering makes the alphabetically first one win.
        Dim Datos As DataTable = TraeTabla("Select Serie From Series Where id_empresa = @Empresa And Modulo = @Modulo And Concepto = @Concepto Order By Serie",
                                           "@Empresa", Trim(Glb_Id_Empresa), "@Modulo", Trim(Modulo), "@Concepto", Trim(Concepto))
        ' An empty answer makes SP_Genera_PolizaxMovto refuse the whole generation for that
        ' group's movement type.
        Return If(Datos.Rows.Count = 0, "", Trim(Datos.Rows(0)("Serie")))
    End Function

    'Turns the detail rows a generating screen built (its TOTALES row left out) into captured
    'entries, one per value of Agrupar, in Serie or else the series of the module and movement
    'type, dated Fecha; marks the origin movements with the entry (mode 2: as their cancellation's).
    'Answers (0) how many entries were made, (1) "0" or "1" on failure, (2) the message and
    '(3) the keys of the entries.
    Public Function SP_Genera_PolizaxMovto(ByVal Detalle As DataTable, ByVal Empresa As String, ByVal Serie As String, ByVal Fecha As Date,
                                           ByVal Concepto As String, ByVal TablaOrigen As String, ByVal Modo As Integer) As String()
        ' Slot (1) starts at "1", so every early return through Falla reports failure. Only the
        ' commit path sets the count and "0".
        Dim Res() As String = {"0", "1", "", "", ""}
        Dim Modulo As String = "ALMACEN"
        Dim Tablas() As String
        ' Tablas lists the tables whose entry column gets stamped, and Modulo picks the series.
        ' The origin name is matched trimmed and in any case, and MOVTOSINVENTDET keeps the
        ' ALMACEN module.
        Select Case UCase(Trim(TablaOrigen))
            Case "FACTURASDET" : Tablas = {"Facturas", "FacturasDet"} : Modulo = "CLIENTES"
            Case "CLIEDOCTA" : Tablas = {"Cli_EdoCta"} : Modulo = "CLIENTES"
            Case "MOVTOSINVENTDET" : Tablas = {"MovtosInvent", "MovtosInventDet"}
            Case Else : Return Falla(Res, "Tabla de origen desconocida: " & TablaOrigen)
        End Select
        ' ISNULL lets rows with null Movimiento or Cuenta pass the filter safely. Rows without an
        ' account are dropped together with the TOTALES row, so they never reach the balance check
        ' or the detail.
        Dim Filas() As DataRow = Detalle.Select("ISNULL(Movimiento,'') <> 'TOTALES' AND ISNULL(Cuenta,'') <> ''")
        If Filas.Length = 0 Then Return Falla(Res, "No hay movimientos para generar la póliza.")
        ' Every distinct account is checked before anything is written. Afectable only has to
        ' begin with S in any case ("SI", "s"), and one bad account stops the whole run with
        ' nothing saved.
        For Each Cuenta As String In Filas.Select(Function(f) Trim(f("Cuenta"))).Distinct()
            Dim Cta As DataTable = TraeTabla("Select Afectable From CuentasCtb Where id_empresa = @Empresa And id_cuentactb = @Cuenta", "@Empresa", Trim(Empresa), "@Cuenta", Cuenta)
            If Cta.Rows.Count = 0 OrElse UCase(Left(Trim(Cta.Rows(0)("Afectable") & ""), 1)) <> "S" Then
                Return Falla(Res, "La cuenta " & Cuenta & " no existe o no es afectable.")
            End If
        Next
        ' The key is Agrupar as text, so rows whose Agrupar is null or blank share the "" group.
        ' Grupos keeps first-appearance order, and Series is filled in that same order, so
        ' Series(g) belongs to Grupos(g).
        Dim Grupos = Filas.GroupBy(Function(f) f("Agrupar") & "").ToList()
        Dim Series As New List(Of String)
        For Each Grupo In Grupos
            ' Both sums are rounded to cents before comparing. Debe 100.004 against Haber 100.00
            ' passes as 100.00 = 100.00, while 100.01 against 100.00 fails the whole run.
            If Math.Round(Grupo.Sum(Function(f) Num(f("Debe"))), 2) <> Math.Round(Grupo.Sum(Function(f) Num(f("Haber"))), 2) Then
                Return Falla(Res, "Los cargos y abonos de " & Grupo.Key & " no son iguales.")
            End If
            ' A non-blank Serie argument is used for every group. Otherwise each group looks up
            ' the series of its module and of the Tipo in its first row.
            Dim SerieGrupo As String = If(Trim(Serie) <> "", Trim(Serie), pubTraerSeriePoliza(Modulo, Trim(Grupo.First()("Tipo") & "")))
            If SerieGrupo = "" Then Return Falla(Res, "No hay serie de pólizas de " & Modulo & " para " & Grupo.First()("Tipo") & ".")
            Series.Add(SerieGrupo)
        Next
        ' Every validation above runs before the transaction starts, so any failure so far leaves
        ' the database untouched.
        Dim Transa As SqlTransaction = Nothing
        Try
            Transa = Glb_cnnServer.BeginTransaction
            For g As Integer = 0 To Grupos.Count - 1
                Dim Primera As DataRow = Grupos(g).First()
                ' The header is created inside the transaction. Without a concept the group key
                ' names it, e.g. key VENTAS gives "POLIZA DE VENTAS". The first row's movement and
                ' the upper-cased origin table go along as its reference.
                Dim Poliza As String = NuevaPolizaCaptura(Empresa, Fecha, Series(g), If(Trim(Concepto) <> "", Trim(Concepto), "POLIZA DE " & Grupos(g).Key),
                                                          "", "0", "0", "", "", Primera("Movimiento") & "", UCase(Trim(TablaOrigen)), Transa)
                Dim Renglon As Integer = 0
                ' Orden sorts as text, so "10" comes before "2"; ties then sort by the numeric
                ' movement. Renglon numbers the lines from 1 in this order.
                For Each Fila As DataRow In Grupos(g).OrderBy(Function(f) f("Orden") & "").ThenBy(Function(f) Val(f("Movimiento") & ""))
                    Renglon += 1
                    ' The insert copies company, date, series, number and period from the header
                    ' just created, so the lines always agree with it. With no header row for
                    ' Poliza it would insert nothing.
                    Dim Cmd As New SqlCommand("Insert Into PolizasCapturaDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, " &
                        "id_cuentactb, nomcuenta, concepto, debe, haber, referencia) Select id_empresa, @Sucursal, fecha, serie, numero, poliza, @Renglon, " &
                        "periodo, @Cuenta, @NomCuenta, @Concepto, @Debe, @Haber, @Referencia From PolizasCaptura Where Poliza = @Poliza", Glb_cnnServer, Transa)
                    Dim Valores() As Object = {"@Sucursal", Trim(Fila("Sucursal") & ""), "@Renglon", Renglon, "@Cuenta", Trim(Fila("Cuenta")),
                        "@NomCuenta", Trim(Fila("NombreCta") & ""), "@Concepto", Trim(Fila("Concepto") & ""), "@Debe", Num(Fila("Debe")),
                        "@Haber", Num(Fila("Haber")), "@Referencia", Trim(Fila("Movimiento") & ""), "@Poliza", Poliza}
                    AgregaParametros(Cmd, Valores)
                    Cmd.ExecuteNonQuery()
                Next
                ' Each distinct movement number and branch pair is stamped once, however many
                ' detail rows it had. Val turns "00123" into 123.
                For Each Mov In Grupos(g).Select(Function(f) New With {Key .Numero = CLng(Val(f("Movimiento") & "")), Key .Sucursal = Trim(f("Sucursal") & "")}).Distinct()
                    For Each Tabla As String In Tablas
                        ' In mode 2 PolizaCanc is written and Poliza is left as is. For
                        ' MovtosInventDet the branch is not in the filter, so every row of the
                        ' movement number in the company is stamped.
                        Dim Cmd As New SqlCommand("Update " & Tabla & " Set " & If(Modo = 2, "PolizaCanc", "Poliza") & " = @Poliza Where id_empresa = @Empresa" &
                                                  " And Movimiento = @Movimiento" & If(Tabla = "MovtosInventDet", "", " And id_sucursal = @Sucursal"), Glb_cnnServer, Transa)
                        Cmd.Parameters.AddWithValue("@Poliza", Poliza)
                        Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
                        Cmd.Parameters.AddWithValue("@Movimiento", Mov.Numero)
                        Cmd.Parameters.AddWithValue("@Sucursal", Mov.Sucursal)
                        Cmd.ExecuteNonQuery()
                    Next
                Next
                ' A failed totalization throws, so the catch rolls back this entry and every entry
                ' made for earlier groups.
                If Not pubTotalizaPoliza(Poliza, False, "0", Transa) Then Throw New ApplicationException("No se pudo totalizar la póliza " & Poliza & ".")
                ' The keys build up space-separated, e.g. "A-1", then "A-1 A-2".
                Res(3) = Trim(Res(3) & " " & Poliza)
            Next
            ' The commit runs only after every group has been written, stamped and totalized; the
            ' result slots are filled only afterwards.
            Transa.Commit()
            Res(0) = CStr(Grupos.Count)
            Res(1) = "0"
            Res(2) = "Se generaron " & Grupos.Count & " pólizas en captura: " & Res(3)
            Return Res
        Catch ex As Exception
            ' The transaction's Connection is Nothing once it has been committed or rolled back,
            ' so this avoids rolling back a finished transaction. A failure before
            ' BeginTransaction leaves Transa as Nothing.
            If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
            Return Falla(Res, ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Changes the caller's array in place as well as returning it, and shows the message. A
    ''' failing run therefore both displays the message and hands it back in slot (2).
    ''' </summary>
    Private Function Falla(ByVal Res() As String, ByVal Mensaje As String) As String()
        Res(1) = "1"
        Res(2) = Mensaje
        MsgBox(Mensaje, MsgBoxStyle.Exclamation, "Generacion de Polizas")
        Return Res
    End Function

    'A period's movements with their accounts, from the procedure Nombre. The screens send the
    'dates as "yyyy/MM/dd HH:mm:ss'"; an empty branch means all.
    Private Function PrePoliza(ByVal Nombre As String, ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        ' The reader is returned open, and the caller has to read and close it.
        Dim Cmd As New SqlCommand(Nombre, Glb_cnnServer) With {.CommandType = CommandType.StoredProcedure}
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Empresa))
        Cmd.Parameters.AddWithValue("@Id_Sucursal", Trim(Sucursal))
        ' The trailing quote the screens add is stripped before CDate, which parses the rest by
        ' the current culture's rules.
        Cmd.Parameters.AddWithValue("@FechaIni", CDate(Replace(FechaIni, "'", "")))
        Cmd.Parameters.AddWithValue("@FechaFin", CDate(Replace(FechaFin, "'", "")))
        Return Cmd.ExecuteReader()
    End Function

    ''' <summary>
    ''' This and every listing wrapper below only names its procedure and passes the same four
    ''' arguments to PrePoliza. A new listing needs just another wrapper of this shape.
    ''' </summary>
    Public Function SP_GeneraPre_PolizaCliVentas(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliVentas", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCliDevos(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliDevos", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCliDevoscanceladas(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliDevoscanceladas", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCliNCR(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliNCR", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCliCANC(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliCANC", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCliRefact(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCliRefact", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaEntradas(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaEntradas", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaConsumos(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaConsumos", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaTransferencias(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaTransferencias", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaDevoluciones(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaDevoluciones", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaDevolucionesCanceladas(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaDevolucionesCanceladas", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCancelaciones(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCancelaciones", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaAcondicionamiento(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaAcondicionamiento", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaGarantiasNoRee(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaGarantiasNoRee", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaCancelaGarantiasNoRee(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaCancelaGarantiasNoRee", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

    Public Function SP_GeneraPre_PolizaDevPro(ByVal Empresa As String, ByVal Sucursal As String, ByVal FechaIni As String, ByVal FechaFin As String) As SqlDataReader
        Return PrePoliza("SP_GeneraPre_PolizaDevPro", Empresa, Sucursal, FechaIni, FechaFin)
    End Function

End Module
