' Builds an XML chart-of-accounts file, labelled version 1.3, for one company, year and month
' chosen on the form. On load the company, year, month, level and destination boxes are filled
' from globals and today's date. On accept the RFC and folder are checked and the month text is
' mapped to a CatalogoMes value. CargarCuentasV13 then uses the query from EstableceSql to add
' accounts into a CDx object passed by reference. Only after that does the click handler set the
' header and write the file, optionally opening it through the shell.
Imports CD_Archivo13
Imports System.IO
Public Class frmCrearCatalogoXml
    '----variables globarles para la clase-----
    Dim Catalogo(1) As CatalogoCtas
    ''' <summary>
    ''' Shared start settings reused on every click; UseShellExecute lets the XML open with whatever
    ''' program the system associates with it.
    ''' </summary>
    Dim Psi As New ProcessStartInfo
    ''' <summary>
    ''' Number of accounts added by the last CargarCuentasV13 run; it is reset to zero at the start
    ''' of each run.
    ''' </summary>
    Dim Contador As Integer
    '----sub procesos ---
    Private Sub frmCrearCatalogoXml_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call pubRellenarCboEmpresas(Me.CboEmpresa, False)
        ' A company is preselected only when the global id is not blank and not one of the
        ' all-companies values.
        If Trim(Glb_Id_Empresa) <> "TODOS" And Trim(Glb_Id_Empresa) <> "TODAS" And Trim(Glb_Id_Empresa) <> "" Then
            Me.CboEmpresa.Text = Trim(Glb_Id_Empresa)
            txtRfc.Text = Glb_Rfc_Empresa
        End If
        CboVersion.SelectedIndex = 0
        CboNivelCatalogo.Text = 2
        ' The year list holds the previous, current and next year, with the current year shown.
        Me.CboAño.Items.Add(Year(Today()) - 1)
        Me.CboAño.Items.Add(Year(Today()))
        Me.CboAño.Items.Add(Year(Today()) + 1)
        Me.CboAño.Text = Year(Today())
        ' Month minus one is used as the index, so March selects index 2; the month list must
        ' start with the first month.
        Me.CboMes.SelectedIndex = Month(Today()) - 1
        TxtRutaDestino.Text = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)

    End Sub

    Private Sub CboEmpresa_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CboEmpresa.LostFocus
        ' The RFC is that of the selected company.
        txtRfc.Text = Trim(EscalarAparte("Select rfc From Empresas Where id_empresa = @Empresa", "@Empresa", Trim(CboEmpresa.Text)) & "")
    End Sub


    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click
        ' The pattern is anchored, so the whole RFC text (trimmed) must fit it. A
        ' fitting text is 3 or 4 letters, six date digits and up to three more characters. The box
        ' is upper-cased and capped at 13 characters by its designer settings.
        If Not System.Text.RegularExpressions.Regex.IsMatch(Trim(txtRfc.Text), "^[A-ZÑ&]{3,4}[0-9]{2}[0-1][0-9][0-3][0-9][A-Z0-9]?[A-Z0-9]?[0-9A-Z]?$") Then : MessageBox.Show("El Rfc ingresado para la empresa :   no es valido, Verifica que la empresa tenga bien Asignado el Rfc y sea Correcto", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error) : Exit Sub : End If
        ' The folder is never created here; a missing one stops generation.
        If Not Directory.Exists(Trim(Me.TxtRutaDestino.Text)) Then : MsgBox("El directorio especificado no existe, selecciona un directorio valido", MsgBoxStyle.Exclamation, "Directorio no encontrado") : Exit Sub : End If
        Dim CatalogoMesSel As CatalogoMes
        ' Both a two-digit month and the upper-case Spanish month name are accepted. Any other
        ' text leaves CatalogoMesSel at its enum default of zero.
        Select Case Trim(CboMes.Text)
            Case "01", "ENERO" : CatalogoMesSel = CatalogoMes.Enero
            Case "02", "FEBRERO" : CatalogoMesSel = CatalogoMes.Febrero
            Case "03", "MARZO" : CatalogoMesSel = CatalogoMes.Marzo
            Case "04", "ABRIL" : CatalogoMesSel = CatalogoMes.Abril
            Case "05", "MAYO" : CatalogoMesSel = CatalogoMes.Mayo
            Case "06", "JUNIO" : CatalogoMesSel = CatalogoMes.Junio
            Case "07", "JULIO" : CatalogoMesSel = CatalogoMes.Julio
            Case "08", "AGOSTO" : CatalogoMesSel = CatalogoMes.Agosto
            Case "09", "SEPTIEMBRE" : CatalogoMesSel = CatalogoMes.Septiembre
            Case "10", "OCTUBRE" : CatalogoMesSel = CatalogoMes.Octubre
            Case "11", "NOVIEMBRE" : CatalogoMesSel = CatalogoMes.Noviembre
            Case "12", "DICIEMBRE" : CatalogoMesSel = CatalogoMes.Diciembre
        End Select
        Dim Catalogo13 As New CDx
        Dim RutaArchivoXml As String = ""
        Dim Errores13 As String = ""
        Dim NombreArchivoXml As String = ""
        ' The name is the RFC, year text, month text and CT joined without separators. If the
        ' month box shows a name such as MARZO, that word goes into the file name instead of 03.
        NombreArchivoXml = Trim(txtRfc.Text) & Trim(CboAño.Text) & Trim(CboMes.Text) & "CT"
        RutaArchivoXml = Path.Combine(TxtRutaDestino.Text, NombreArchivoXml & ".xml")
        ' When loading fails, the loader has already shown its message, so the handler just ends.
        If CargarCuentasV13(Catalogo13) Then
            ' The year is converted with CInt, so non-numeric year text raises an exception here.
            Catalogo13.Catalogo("1.3", Trim(txtRfc.Text), CatalogoMesSel, CInt(Trim(CboAño.Text)), "", "", "")
            If Catalogo13.CreaArchivoXML(RutaArchivoXml, Errores13, "", "", "") Then
                MsgBox("Archivo Generado Satidfactoriamente ", MsgBoxStyle.Information, "Generar la Catalogo Cuentas Contables 1.3")
                If ChkAbrirCatalogo.Checked Then
                    Psi.UseShellExecute = True
                    ' The file's existence is checked again before the shell is asked to open it.
                    If Not File.Exists(RutaArchivoXml) Then
                        MsgBox("El archivo especificado : " & vbCr & Trim(RutaArchivoXml) & vbCr & "No existe en la ruta o directorio especificado inicialmente." & vbCr & "1 : Verifica que la ruta del archivo sea correcta " & vbCr & "2 : Verifica que el archivo no fue movido manualmente a otra carpeta", MsgBoxStyle.Exclamation, "Archivo no Encontrado")
                        Exit Sub
                    End If
                    Psi.FileName = RutaArchivoXml
                    Process.Start(Psi)
                    ' The form closes only after opening the file; otherwise it stays open for
                    ' another run.
                    Me.Close()
                End If
            Else
                MsgBox(Errores13, MsgBoxStyle.Critical, "Ocurrieron errores al momento de generar la balanza de comprobacion 1.3")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub BtnBuscarRutaDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscarRutaDestino.Click
        ' Reset clears the previous choice, so cancelling the dialog leaves SelectedPath empty and
        ' the path box is cleared.
        BrowseFolder.Reset()
        BrowseFolder.RootFolder = Environment.SpecialFolder.DesktopDirectory
        BrowseFolder.ShowNewFolderButton = True
        BrowseFolder.Description = "Selecciona Carpeta de Destino Para Organizar de los Archivos Xml" & vbCr & "(La carpeta debe tener suficientes permisos de lectura y escritura)"
        BrowseFolder.ShowDialog()
        If BrowseFolder.SelectedPath <> "" Then
            TxtRutaDestino.Text = Trim(BrowseFolder.SelectedPath)
        Else
            TxtRutaDestino.Text = ""
        End If
    End Sub

    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click
        ' Only the company selection is cleared; the RFC, period and folder boxes keep their
        ' values.
        Me.CboEmpresa.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Selects the company's accounts up to the chosen level whose CodigoSat exists in
    ''' CuentasCtbSAT, excluding one literal account id. Results are ordered by account id and then
    ''' level. Each piece keeps trailing spaces so the joined text stays valid.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sql As String = ""
        Sql = Sql & " Select id_empresa,    "
        Sql = Sql & " id_cuentaCtb,         "
        Sql = Sql & " id_mayor,             "
        Sql = Sql & " Nombre,               "
        Sql = Sql & " Nivel,                "
        Sql = Sql & " Naturaleza,           "
        Sql = Sql & " CodigoSat             "
        Sql = Sql & " From CuentasCtb       "
        Sql = Sql & " Where id_CuentaCtb <> 'XXXX.XX.XXX.XXXX'          "
        Sql = Sql & " And Id_empresa = @IdEmpresa  "
        Sql = Sql & " And Nivel     <= @Nivel "
        Sql = Sql & " And CodigoSat In (Select Cuenta From CuentasCtbSAT) "
        Sql = Sql & " Order By id_CuentaCtb , Nivel              "
        Return Sql
    End Function

    ''' <summary>
    ''' Returns True even when no row matches, so an empty catalog can still be written.
    ''' </summary>
    Private Function CargarCuentasV13(ByRef Catalogo As CD_Archivo13.CDx) As Boolean
        Dim TempId_CuentaCtb As String = ""
        Dim Sql As String = EstableceSql()
        Contador = 0
        Dim Consulta As New SqlClient.SqlCommand
        Dim lector As SqlClient.SqlDataReader
        Dim CmdSql As SqlClient.SqlCommand
        Try
            Me.Cursor = Cursors.WaitCursor
            CmdSql = New SqlClient.SqlCommand(Sql, Glb_cnnServer())    'Establece los datos de conexion
            CmdSql.Parameters.AddWithValue("@IdEmpresa", Trim(CboEmpresa.Text))
            ' The level is sent as the combo's text, not as a number.
            CmdSql.Parameters.AddWithValue("@Nivel", Trim(CboNivelCatalogo.Text))
            lector = CmdSql.ExecuteReader
            If lector.HasRows Then
                Do While lector.Read
                    TempId_CuentaCtb = Trim(lector.Item("id_cuentaCtb"))
                    ' The nature is cut to its first letter in upper case, and the level is
                    ' converted with CInt.
                    Catalogo.AgregaCuentas(Trim(lector.Item("codigosat")), _
                                           Trim(lector.Item("id_cuentaCtb")), _
                                           Trim(lector.Item("nombre")), _
                                           UCase(Mid(Trim(lector.Item("naturaleza")), 1, 1)), _
                                           CInt(Trim(lector.Item("nivel"))), Trim(lector.Item("id_mayor")))

                    ' The account is already added before its name is checked. The handler still
                    ' writes nothing, because False stops it.
                    If Trim(lector.Item("Nombre")) = "" Then : lector.Close() : lector = Nothing : Me.Cursor = Cursors.Default : MsgBox("La cuenta : " & TempId_CuentaCtb & " no cuenta con nombre, verifica nombre de cuenta", MsgBoxStyle.Critical, "La cuenta contable debe contar con una descripcion") : Return False : End If
                    Contador = Contador + 1
                Loop
            End If
            lector.Close()
            lector = Nothing
            Me.Cursor = Cursors.Default
            Return True
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error ( CargarCuentasV13 )")
            Return False
        End Try
    End Function

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

End Class
