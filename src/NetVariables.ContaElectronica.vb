'Globals of the electronic-accounting screens (CFDI XML download, organisation and printing).
Partial Module NetVariables

    'Folders where the CFDI XML files are downloaded and where they are organised; GlbNetParametros
    'loads them from NetParametros.
    Public RUTA_DESCARGARXML_EMITIDOS As String = ""
    Public RUTA_DESCARGARXML_RECIBIDOS As String = ""
    Public RUTA_ORGANIZARXML_EMITIDOS As String = ""
    Public RUTA_ORGANIZARXML_RECIBIDOS As String = ""

    'Files of a download or organisation run that were already on disk (duplicates).
    Public ContadorXmlEmitidosRepetidos As Integer = 0
    Public ContadorXmlRecibidosRepetidos As Integer = 0

    'Crystal layouts of the printed invoice when the user has not chosen one (Gob_FormatosReporte).
    Public NombreReportePDFRecibidoDefault As String = "rptFacturaRecibida.rpt"
    Public NombreReportePDFEmitidoDefault As String = "rptFacturaEmitida.rpt"

End Module
