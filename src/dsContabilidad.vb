''' <summary>
''' Typed DataSet of the accounting reports: one table per Crystal report, filled row by row by the
''' screens (NewRow, Rows.Add) and handed to the report with SetDataSource. The amounts arrive as
''' text already formatted by FormatNumber, so those columns are strings.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code")>
Partial Public Class dsContabilidad
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New("dsContabilidad")
        Tables.AddRange(New System.Data.DataTable() {New rptCuentasCtbDataTable, New rptReporteIVADataTable, New rptAuxiliarCuentaDataTable,
            New rptBalanzaComprobacionDataTable, New rptCuentasCtbSATDataTable, New rptDiarioGeneralDetDataTable,
            New rptPolizasDataTable, New rptRelCuentasCtbDataTable})
    End Sub

    ''' <summary>Adds columns of the given type to a report table.</summary>
    Friend Shared Sub Columnas(tabla As System.Data.DataTable, tipo As System.Type, ParamArray nombres() As String)
        For Each nombre As String In nombres
            tabla.Columns.Add(nombre, tipo)
        Next
    End Sub

    ''' <summary>Chart of accounts (frmAbcCuentasContables).</summary>
    Public Class rptCuentasCtbDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptCuentasCtb")
            Columnas(Me, GetType(String), "id_empresa", "id_mayor", "id_cuentaCtb", "CodigoSAT", "Nombre", "Nivel", "Naturaleza", "Afectable")
        End Sub
    End Class

    ''' <summary>VAT refund reports (frmAbcDevoluciones).</summary>
    Public Class rptReporteIVADataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptReporteIVA")
            Columnas(Me, GetType(String), "Empresa", "TipoMov", "Proveedor", "Nombre", "RFC", "Fact", "Cheque", "FechaFact",
                     "Ejercicio", "Periodo", "Tasa", "SubTotal", "IVA", "Importe")
        End Sub
    End Class

    ''' <summary>Account ledger (frmAuxCuentasCTB); also the grid's data source.</summary>
    Public Class rptAuxiliarCuentaDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptAuxiliarCuenta")
            Columnas(Me, GetType(String), "Orden", "Id_cuentactb", "CuentaCtb", "Nombre", "Sucursal", "Fecha", "Serie", "Numero",
                     "Referencia", "Concepto", "SaldoInicial", "Debe", "Haber", "SaldoActual")
            Columnas(Me, GetType(Integer), "Renglon")
            Columnas(Me, GetType(String), "Poliza")
        End Sub
    End Class

    ''' <summary>Monthly and by-dates trial balance (frmBalanzaCom, frmBalanzaComFechas).</summary>
    Public Class rptBalanzaComprobacionDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptBalanzaComprobacion")
            Columnas(Me, GetType(String), "id_cuentaCtb", "Nombre", "SaldoAnterior", "DebeDelMes", "HaberDelMes", "MovimientoNeto",
                     "SaldoDeudor", "SaldoAcreedor")
        End Sub
    End Class

    ''' <summary>SAT grouping-code catalog (frmCatalogoCuentasSat).</summary>
    Public Class rptCuentasCtbSATDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptCuentasCtbSAT")
            Columnas(Me, GetType(String), "Cuenta", "Nombre", "Nivel")
        End Sub
    End Class

    ''' <summary>General journal detail (frmDiarioGenCTB).</summary>
    Public Class rptDiarioGeneralDetDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptDiarioGeneralDet")
            Columnas(Me, GetType(String), "Fecha", "Empresa", "Poliza", "Serie", "Numero", "Renglon", "Id_CuentaCtb", "Nombre",
                     "Concepto", "Debe", "Haber")
        End Sub
    End Class

    ''' <summary>Journal entries with their lines (frmPolizasActCTB, frmRepPolPend).</summary>
    Public Class rptPolizasDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptPolizas")
            Columnas(Me, GetType(String), "Empresa", "Sucursal", "Fecha", "Poliza", "Serie")
            Columnas(Me, GetType(Integer), "Numero")
            Columnas(Me, GetType(String), "Usuario", "ConceptoPoliza", "Referencia")
            Columnas(Me, GetType(Integer), "Renglon")
            Columnas(Me, GetType(String), "id_cuentaCtb", "Nombre", "ConceptoDet", "Debe", "Haber")
        End Sub
    End Class

    ''' <summary>Account list with monthly balances (frmRelCuentasCtb).</summary>
    Public Class rptRelCuentasCtbDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptRelCuentasCtb")
            Columnas(Me, GetType(String), "Id_CuentaCtb", "Nombre", "SaldoAnterior", "DebeDelMes", "HaberDelMes", "MovimientoNeto",
                     "SaldoDeudor", "SaldoAcreedor")
        End Sub
    End Class
End Class
