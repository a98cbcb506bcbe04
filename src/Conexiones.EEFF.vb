Imports System.Data.SqlClient

'Financial statements: the layouts with their concepts and accounts, the cash-flow concepts with the
'accounts of each treasury form, and the monthly cash-flow budget. The Inserta/Modifica/Elimina
'wrappers answer an array of text whose status slot is "0" when the procedure did its work.
Partial Public Module Conexiones

    'Status, message (and key) of a procedure's answer row, as text.
    Private Function RespuestaEEFF(ByVal Tabla As DataTable, ByVal ParamArray Columnas() As String) As String()
        Return Columnas.Select(Function(c) Trim(Tabla.Rows(0)(c) & "")).ToArray()
    End Function

    '##### Estados financieros #####

    '(0) status, (1) message, (2) id of the new layout.
    Public Function SP_InsertaRepCtb(ByVal ReporteContable As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_InsertaRepCtb", "@ReporteContable", Trim(ReporteContable & ""), "@Id_Usuario", Glb_Usuario), "ierror", "msg", "id")
    End Function

    'Datos: (0) layout id, (1) new name. Answer (0) status, (1) message.
    Public Function SP_ModificaRepCtb(ByVal Datos() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_ModificaRepCtb", "@Id_ReporteContable", Datos(0), "@ReporteContable", Datos(1), "@Id_Usuario", Glb_Usuario), "ierror", "msg")
    End Function

    'Datos: (0) layout id. Answer (0) status, (1) message.
    Public Function SP_EliminaRepCtb(ByVal Datos() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_EliminaRepCtb", "@Id_ReporteContable", Datos(0), "@Id_Usuario", Glb_Usuario), "ierror", "msg")
    End Function

    'Campo: (0) concept id (blank = new), (1) name, (2) layout, (3) operation S/R/F, (4) order, (6) user.
    'Answer (0) concept id, (1) message, (2) status.
    Public Function SP_InsertaConRepEdoCtb(ByVal Campo() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_InsertaConRepEdoCtb", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_ConceptoCtb", Campo(0),
            "@ConceptoCtb", Campo(1), "@Id_ReporteContable", Campo(2), "@Operacion", Campo(3), "@Orden", CInt(Valor(Campo(4))),
            "@Id_Usuario", If(Campo(6), Glb_Usuario)), "id", "msg", "ierror")
    End Function

    'Campo: (0) layout, (1) concept; its accounts go too. Answer (0) status, (1) message.
    Public Function SP_EliminaConRepEdoCtb(ByVal Campo() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_EliminaConRepEdoCtb", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_ReporteContable", Campo(0),
            "@Id_ConceptoCtb", Campo(1)), "ierror", "msg")
    End Function

    'Campos: (0) branch or TODAS, (1) layout, (2) concept, (3) account, (4) operation S/R and
    '(5) figure (MOVTO, SALDO_DEUDOR, ...) when given. Answer (0) account, (1) message, (2) status.
    Public Function SP_InsertaCtasRepEdoCtb(ByVal Campos() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_InsertaCtasRepEdoCtb", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_Sucursal", Campos(0),
            "@Id_ReporteCtb", Campos(1), "@Id_ConceptoCtb", Campos(2), "@Id_CuentaCtb", Campos(3), "@Operacion", Campos(4),
            "@Referencia", Campos(5), "@Id_Usuario", Glb_Usuario), "cuenta", "msg", "ierror")
    End Function

    'Campos: (0) branch, (1) layout, (2) concept, (3) account. Answer (0) status, (1) message.
    Public Function SP_EliminaCtasRepEdoCtb(ByVal Campos() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("SP_EliminaCtasRepEdoCtb", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_Sucursal", Campos(0),
            "@Id_ReporteCtb", Campos(1), "@Id_ConceptoCtb", Campos(2), "@Id_CuentaCtb", Campos(3)), "ierror", "msg")
    End Function

    'KeyPress handler of a combo whose text must come from its list.
    Public Sub NoEscribir(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        e.Handled = True
    End Sub

    '##### Conceptos de flujo #####

    'Dato: (0) concept id, (1) name, (2) INGRESOS/EGRESOS, (3) order, (4) 1 add, 2 change, 3 delete.
    'Answer (0) status, (1) message, (2) concept id.
    Public Function EEFF_SPR_Flujo_ABCConceptos(ByVal Dato() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("eeff.SPR_Flujo_ABCConceptos", "@Id_Empresa", Trim(Glb_Id_Empresa), "@Id_Concepto", Dato(0),
            "@Concepto", Dato(1), "@Clasificacion", Dato(2), "@Orden", Dato(3), "@Accion", CInt(Valor(Dato(4))), "@Id_Usuario", Glb_Usuario), "ierror", "msg", "id")
    End Function

    'Accounts of a concept for a form (1 collections, 2 payments, 3 other movements, 4 transfers):
    'table 0 those no concept takes for the form, table 1 those of the concept (Id_Cuenta, Cuenta, Nombre).
    Public Function EEFF_SPR_Flujo_ListarConceptosDet(ByVal Id_Concepto As String, ByVal Forma As Integer) As DataSet
        Dim Cuentas As DataTable = TablaDeProcedimiento("eeff.SPR_Flujo_ListarConceptosDet", "@Id_Empresa", Trim(Glb_Id_Empresa),
                                                        "@Id_Concepto", CInt(Valor(Id_Concepto)), "@Forma", Forma)
        Dim Resultado As New DataSet
        For Each Asignada As Integer In {0, 1}
            Dim Tabla As DataTable = Cuentas.Clone()
            For Each Fila As DataRow In Cuentas.Select("asignada = " & Asignada)
                Tabla.ImportRow(Fila)
            Next
            Resultado.Tables.Add(Tabla)
        Next
        Return Resultado
    End Function

    'The accounts (column 0 of Cuentas: Id_Cuenta) that the form carries to the concept, replacing the earlier ones.
    Public Function EEFF_SPR_Flujo_ActualizaConceptosDet(ByVal Cuentas As DataTable, ByVal Id_Concepto As String, ByVal Forma As Integer) As Boolean
        Dim Lista As String = String.Join(",", Cuentas.Rows.Cast(Of DataRow).Select(Function(f) CStr(f(0))))
        Dim Respuesta() As String = RespuestaEEFF(TablaDeProcedimiento("eeff.SPR_Flujo_ActualizaConceptosDet", "@Id_Empresa", Trim(Glb_Id_Empresa),
            "@Id_Concepto", CInt(Valor(Id_Concepto)), "@Forma", Forma, "@Cuentas", Lista, "@Id_Usuario", Glb_Usuario), "ierror", "msg")
        If Respuesta(0) <> "0" Then MsgBox(Respuesta(1), MsgBoxStyle.Exclamation, "Cuentas del Concepto de Flujo")
        Return Respuesta(0) = "0"
    End Function

    '##### Presupuesto de flujo #####

    'Month number of a month column (ENE ... DIC, or the month's name); 0 when it is none.
    Public Function NumMes(ByVal Columna As String) As Integer
        For Mes As Integer = 1 To 12
            If String.Equals(Left(Trim(Columna), 3), pubMesCorto(Mes), StringComparison.OrdinalIgnoreCase) Then Return Mes
        Next
        Return 0
    End Function

    'Reg: (0) company, (1) year, (2) "True" to copy the previous year's amounts. Answer (0) movement, (1) status, (2) message.
    Public Function CONTA_SPR_Flujo_InsertaPresupuesto(ByVal Reg() As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("CONTA_SPR_Flujo_InsertaPresupuesto", "@Id_Empresa", Trim(Reg(0)), "@Ejercicio", CInt(Valor(Reg(1))),
            "@CargaAnterior", Reg(2), "@Id_Usuario", Glb_Usuario), "movimiento", "ierror", "msg")
    End Function

    'Budgets of the company in use for a year (0 = every year).
    Public Function CONTA_SPR_Flujo_MostrarPresupuesto(ByVal Ejercicio As Integer) As SqlDataReader
        Dim Cmd As New SqlCommand("CONTA_SPR_Flujo_MostrarPresupuesto", Glb_cnnServer()) With {.CommandType = CommandType.StoredProcedure}
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Anio", Ejercicio)
        Return Cmd.ExecuteReader()
    End Function

    'Concepts of a budget with their twelve monthly amounts.
    Public Function CONTA_SPR_Flujo_MostrarPresupuestoDet(ByVal Movimiento As String) As SqlDataReader
        Dim Cmd As New SqlCommand("CONTA_SPR_Flujo_MostrarPresupuestoDet", Glb_cnnServer()) With {.CommandType = CommandType.StoredProcedure}
        Cmd.Parameters.AddWithValue("@Mov", Trim(Movimiento & ""))
        Return Cmd.ExecuteReader()
    End Function

    'Datos: (0) movement, (1) concept, then either (3) month and (4) amount, or (2) to (6) the amounts
    'of five weeks, which make the current month's amount. Answer (0) status, (1) message.
    Public Function CONTA_SPR_FlujoPresupestoxConcepto(ByVal Datos() As String) As String()
        Dim Mes As Integer = CInt(Valor(Datos(3)))
        Dim Importe As Decimal = CDec(Valor(Datos(4)))
        If Datos(5) IsNot Nothing Then
            Mes = Today.Month
            Importe = Enumerable.Range(2, 5).Sum(Function(i) CDec(Valor(Datos(i))))
        End If
        Return RespuestaEEFF(TablaDeProcedimiento("CONTA_SPR_FlujoPresupestoxConcepto", "@Movimiento", Trim(Datos(0)), "@Id_Concepto", CInt(Valor(Datos(1))),
            "@Mes", Mes, "@Presupuesto", Importe, "@Id_Usuario", Glb_Usuario), "ierror", "msg")
    End Function

    'Closes a budget (ACTUALIZADO). Answer (0) status, (1) message.
    Public Function CONTA_SPR_Flujo_ActualizaPresupuesto(ByVal Movimiento As String) As String()
        Return RespuestaEEFF(TablaDeProcedimiento("CONTA_SPR_Flujo_ActualizaPresupuesto", "@Movimiento", Trim(Movimiento), "@Id_Usuario", Glb_Usuario), "ierror", "msg")
    End Function

    'CAPTURA or ACTUALIZADO; "" when the budget does not exist.
    Public Function DameEstatusPresupuestoFlujo(ByVal Movimiento As String) As String
        Return Trim(EscalarAparte("Select estatus From eeff.FlujoPresupuesto Where movimiento = @Movimiento", "@Movimiento", Trim(Movimiento & "")) & "")
    End Function

    'Name of a customer in Glb_NombreCliente ("" when it does not exist).
    Public Sub CLI_SP_TraerDatosxCliente(ByVal Cliente As String)
        Dim Tabla As DataTable = TablaDeProcedimiento("CLI_SP_TraerDatosxCliente", "@Cliente", Trim(Cliente & ""))
        Glb_NombreCliente = If(Tabla.Rows.Count = 0, "", Trim(Tabla.Rows(0)("nombre") & ""))
    End Sub

    'The budget's report (concepts by month with the year's total) as a workbook; answers the file.
    Public Function CLI_SP_Rpt_ProyCob(ByVal Empresa As String, ByVal Movimiento As String) As String
        Dim Tabla As DataTable = TablaDeProcedimiento("CLI_SP_Rpt_ProyCob", "@Id_Empresa", Trim(Empresa), "@Mov", Trim(Movimiento))
        Return Exporta_a_Excel(Tabla, "PresupuestoFlujo_" & Trim(Movimiento))
    End Function

End Module
