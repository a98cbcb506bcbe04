''' <summary>
''' Typed DataSet of the CFDI invoice report: the lines of one invoice, each carrying the invoice's
''' QR image (CBB), filled by frmComprobantesRecibidos and frmXmlFacturasDet.
''' </summary>
<System.ComponentModel.DesignerCategoryAttribute("code")>
Partial Public Class Datos
    Inherits System.Data.DataSet

    Public Sub New()
        MyBase.New("Datos")
        Tables.Add(New rptFacturaDataTable)
    End Sub

    Public Class rptFacturaDataTable
        Inherits System.Data.DataTable
        Public Sub New()
            MyBase.New("rptFactura")
            For Each nombre As String In {"UUID", "Renglon", "noIdentificacion", "unidad", "cantidad", "descripcion", "valorUnitario", "importe"}
                Columns.Add(nombre, GetType(String))
            Next
            Columns.Add("CBB", GetType(Byte()))
        End Sub
    End Class
End Class
