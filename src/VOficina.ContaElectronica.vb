'Folder and combo set-up of the electronic-accounting screens.
Partial Public Module VOficina

    'Creates the download and organisation folders of the CFDI XML files that do not exist yet.
    Public Sub CrearCarpetasDescargaXML()
        For Each Carpeta As String In {RUTA_DESCARGARXML_EMITIDOS, RUTA_DESCARGARXML_RECIBIDOS, RUTA_ORGANIZARXML_EMITIDOS, RUTA_ORGANIZARXML_RECIBIDOS}
            If Trim(Carpeta) <> "" AndAlso Not IO.Directory.Exists(Carpeta) Then IO.Directory.CreateDirectory(Carpeta)
        Next
    End Sub

    'Fills the combo with the RFC of every active company; Todos puts "TODOS" first.
    Public Sub CargaRFCEmpresas(ByVal Combo As ComboBox, ByVal Todos As Boolean)
        Combo.Items.Clear()
        If Todos Then Combo.Items.Add("TODOS")
        For Each Fila As DataRow In ConsultaAparte("Select Distinct rfc From Empresas Where estatus = 1 And rfc <> '' Order By rfc").Rows
            Combo.Items.Add(Trim(Fila("rfc")))
        Next
    End Sub

    'The folder of the SAT files (GlbRUTA_ARCHIVOS_SAT) must exist before a screen keeps files in it.
    Public Sub ChecaXsltCadenaOriginal()
        If Trim(GlbRUTA_ARCHIVOS_SAT) <> "" AndAlso Not IO.Directory.Exists(GlbRUTA_ARCHIVOS_SAT) Then IO.Directory.CreateDirectory(GlbRUTA_ARCHIVOS_SAT)
    End Sub

End Module
