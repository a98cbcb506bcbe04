' Imports a chart of accounts from an Excel sheet into the CuentasCtbSat table, in three steps
' enabled one after another: browse, load, then import. Browsing opens the workbook through Excel
' interop only to list its sheet names in the combo box. Loading validates the path, extension and
' sheet, then reads rows into the grid, indented by level. Importing reads the grid back and,
' inside one SqlTransaction, calls EliminaCatalogoSatAnterior and inserts each row, committing
' only if every insert succeeds. The form-level fields below carry the sheet name, row counters,
' current row values and the open transaction between these methods.
Imports System.IO
Imports System.Math
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel

Public Class frmImpCuentasCtbSAT

    ''' <summary>
    ''' Set to 1 when a sheet is found (any sheet when browsing, the chosen sheet when loading);
    ''' still 0 means none was found.
    ''' </summary>
    Dim Control As Integer
    Dim NombreHoja As String
    ''' <summary>
    ''' Worksheet row being read; loading starts it at 2, so row 1 is skipped as a header.
    ''' </summary>
    Dim Contador As Integer
    Dim VarCondicion As String

    ''' <summary>
    ''' Becomes True once at least one row has been loaded, and then decides which of the load and
    ''' import buttons stays enabled.
    ''' </summary>
    Dim Correcto As Boolean
    ''' <summary>
    ''' Nivel, Cuenta and Nombre hold the current row's values, both while reading Excel and while
    ''' reading the grid back for insertion.
    ''' </summary>
    Dim Nivel As String
    Dim Cuenta As String
    Dim Nombre As String
    ''' <summary>
    ''' Shared between the import handler and its error label; Nothing means no transaction is open,
    ''' which the handler checks before rolling back.
    ''' </summary>
    Dim Transa As SqlTransaction

    Private Sub FormateaGrid()

        Grid.Columns.Item("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        '// formatea grid segun la lo requiere el cliente
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25!, FontStyle.Bold)

    End Sub

    ''' <summary>
    ''' Fills the sheet-name combo from the chosen workbook and enables the load button; it does not
    ''' read any cell data.
    ''' </summary>
    Private Sub BtnBuscarArchivoExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscarArchivoExcel.Click

        Dialogo.Title = "Selecciona Archivo .xlsx Para Importar al Servidor "
        Dialogo.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dialogo.ValidateNames = True
        Dialogo.CheckFileExists = True
        Dialogo.CheckPathExists = True
        Dialogo.DefaultExt = ".xlsx"
        Dialogo.FileName = "Articulos.xlsx"
        Dialogo.DefaultExt = ".xlsx"
        Dialogo.Filter = "File Excel 2007-2013 |*.xlsx|File Excel 2000-2003 |*.xls"
        Dialogo.ShowDialog()
        ' The dialog result is not checked, so the File.Exists test below is what decides whether
        ' to go on with the returned name.
        If Dialogo.FileName <> "" Then
            TxtDirectorio.Text = Trim(Dialogo.FileName)
        Else
            TxtDirectorio.Text = ""
            CmbNombreHoja.Text = ""
        End If

        '// confirma que el archivo XLS exista
        If Not File.Exists(TxtDirectorio.Text) Then
            TxtDirectorio.Text = ""
            CmbNombreHoja.Text = ""
            Exit Sub
        End If

        '// abre un libro de Excel existente
        Dim appExcel As New Excel.Application
        ' Opens with UpdateLinks False and ReadOnly False; the workbook is closed without saving
        ' below.
        Dim bookExcel As Excel.Workbook = appExcel.Workbooks.Open(Trim(TxtDirectorio.Text), False, False)
        appExcel.ScreenUpdating = False

        Grid.Rows.Clear()
        '// si quieres usar una hoja especifica
        NombreHoja = Trim(CmbNombreHoja.Text)
        ' Control stays 0 only if the loop finds no sheets, which leads to the message below.
        Control = 0
        CmbNombreHoja.Items.Clear()
        For Each hoja In bookExcel.Sheets
            CmbNombreHoja.Items.Add(hoja.name)
            Control = 1
        Next

        '// hoja especifica
        If Control = 0 Then
            MsgBox("La hoja especificada : " & Trim(NombreHoja) & " no existe en el Archivo de Excel")
            Exit Sub
        End If

        '// cerrar el libro de Excel
        bookExcel.Close(False)

        '// cerrar excel
        appExcel.Quit()

        ' //Activa el Siguiente Botón
        If CmbNombreHoja.Items.Count >= 1 Then
            ' Preselects the first sheet; the user can pick another before loading.
            CmbNombreHoja.SelectedIndex = 0
            CmdCargarCuentas.Enabled = True
        End If

    End Sub

    Private Sub frmImpCuentasCtbSAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormateaGrid()
    End Sub

    Private Sub frmImpCuentasCtbSAT_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        On Error Resume Next
        ' Errors such as a negative height on a very small form are ignored. For example, a
        ' 600-pixel form with a 150-pixel frame gives the tab 410.
        SsTab.Height = Me.Height - FrameImportacion.Height - 40

    End Sub

    ''' <summary>
    ''' Checks run in order: confirm discarding grid rows, non-empty path, extension, sheet name,
    ''' file existence; the first failure stops the load.
    ''' </summary>
    Private Sub CmdCargarCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCargarCuentas.Click
        Dim Articulo As String
        Dim Existe As Boolean

        If Grid.Rows.Count >= 1 Then
            If MsgBox("Atencion ¡¡¡ Si carga un archivo de excel se limpiara los Articulos editados en el Grid Actualmente, seguro que Desea Continuar ?", MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Atencion Articulos en el Grid") = MsgBoxResult.No Then Exit Sub
        End If

        ' // verifica existencia de archivo (.xls) o (.xlsx)
        If Trim(TxtDirectorio.Text) = "" Then
            MsgBox("Especifica la Ruta del Archivo de Excel (.xls) o (.xlsx) que Deseas importar", MsgBoxStyle.Critical, "Formato de Archivo Incorrecto")
            Exit Sub
        Else
            ' Compares the last 4 characters with ".xls" and the last 5 with ".xlsx". For
            ' "C:\Cat.xlsx" the last four are "xlsx" (no match) but the last five are ".xlsx", so
            ' it is accepted.
            If Trim(LCase(Mid(Trim(TxtDirectorio.Text), Len(Trim(TxtDirectorio.Text)) - 3, 4))) <> ".xls" AndAlso Trim(LCase(Mid(Trim(TxtDirectorio.Text), Len(Trim(TxtDirectorio.Text)) - 4, 5))) <> ".xlsx" Then
                MsgBox("El Formato de Archivo es Incorrecto, Verifica Que El Archivo Seleccionado Sea Un Documento de Excel  (.xls) o (.xlsx)", MsgBoxStyle.Critical, "Formato de Archivo Incorrecto")
                Exit Sub
            End If
        End If

        If Len(Trim(CmbNombreHoja.Text)) <= 0 Then
            MsgBox("El Nombre de la Hoja del Archivo es Incorrecta, Verifica Nombre de Hoja Correcto", MsgBoxStyle.Critical, "Nombre Hoja Incorrecto")
            Exit Sub
        End If

        Articulo = Trim(TxtDirectorio.Text)
        Existe = File.Exists(Articulo)
        If Existe = False Then
            MsgBox(("El Archivo : " & Trim(Articulo)) & " : Indicado No Existe, Verifica Nombre y Ruta Incorrectos", MsgBoxStyle.Critical, "Archivo No Existente")
            Exit Sub
        End If

        CargaCatalogoCuentasSAT()

    End Sub
    ''' <summary>
    ''' Reads the chosen sheet from row 2 downward into the grid until column A is blank, then
    ''' enables import if any row was read.
    ''' </summary>
    Private Sub CargaCatalogoCuentasSAT()
        Dim Cta As String
        Dim Espacios As String
        Dim z As Decimal

        '// abre un libro de Excel existente
        Dim appExcel2 As New Excel.Application
        Dim bookExcel2 As Excel.Workbook = appExcel2.Workbooks.Open(Trim(TxtDirectorio.Text), False, False)
        appExcel2.ScreenUpdating = False

        Grid.Rows.Clear()
        '// si quieres usar una hoja especifica
        NombreHoja = Trim(CmbNombreHoja.Text)
        Control = 0
        For Each hoja In bookExcel2.Sheets
            If hoja.Name = Trim(NombreHoja) Then
                Control = 1
            End If
        Next

        '// hoja especifica
        If Control = 0 Then
            MsgBox("La hoja especificada : " & Trim(NombreHoja) & " no existe en el Archivo de Excel")
            Exit Sub
        Else
            Contador = 2
            ' ( Nivel )
            VarCondicion = UCase(bookExcel2.Worksheets(NombreHoja).Cells(Contador, 1).Value)
            CmdImportarCuentas.Enabled = False
            Correcto = False
            Cursor = Cursors.WaitCursor
            Barra.Value = 0
            ' Stops at the first row whose column A text is blank, so rows after a gap are not
            ' read.
            Do While Len(Trim(VarCondicion)) > 0
                ' ( Articulo )
                VarCondicion = UCase(bookExcel2.Worksheets(Trim(NombreHoja)).Cells(Contador, 1).text)
                If Len(Trim(VarCondicion)) > 0 Then
                    Correcto = True
                    '// obtengo el Nivel
                    Nivel = Trim(bookExcel2.Worksheets(Trim(NombreHoja)).Cells(Contador, 1).text)
                    Cta = ""
                    Espacios = ""
                    ' Builds display indentation from the level: when Valor(Nivel) is 2, Cta gets
                    ' 8 spaces and Espacios 4, so the name is indented twice as far as the
                    ' account.
                    If Valor(Nivel) >= 1 Then
                        For z = 1 To Valor(Nivel)
                            Cta = Cta & "    "
                            Espacios = Espacios & "  "
                        Next
                    End If

                    ' Keeps at most the first 12 characters of the account and 200 of the name,
                    ' after the indentation.
                    Cuenta = Espacios & Trim(Mid(Trim(bookExcel2.Worksheets(Trim(NombreHoja)).Cells(Contador, 2).text), 1, 12))
                    Nombre = Cta & Trim(Mid(bookExcel2.Worksheets(Trim(NombreHoja)).Cells(Contador, 3).text, 1, 200))

                    '// carga productos en la grid
                    Grid.Rows.Add(Trim(Nivel), Cuenta, Nombre)
                    '// segun la validacion agregara el ultimo registro de la lista
                    If Valor(Nivel) = "0" Then
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightCyan
                        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Blue
                    End If

                    lblProgreso.Text = (My.Application.Info.ProductName & " ( Cargando Registros : " & CStr(Contador) & " ) ")
                    lblProgreso.Refresh()
                    Contador = Contador + 1
                    ' The total row count is unknown while reading, so Maximum is raised along
                    ' with Value instead of showing a fraction.
                    Barra.Maximum = Barra.Value + 1
                    Barra.Value = Barra.Value + 1
                End If
            Loop
            Cursor = Cursors.Default

            Barra.Value = Barra.Maximum

            '// cerrar el libro de Excel
            bookExcel2.Close(False)
            '// cerrar excel
            appExcel2.Quit()

            ' With no rows loaded, loading stays available and importing stays disabled.
            If Correcto = True Then
                CmdCargarCuentas.Enabled = False
                CmdImportarCuentas.Enabled = True
            Else
                CmdCargarCuentas.Enabled = True
                CmdImportarCuentas.Enabled = False
            End If
        End If
    End Sub

    Private Sub CmdImportarCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdImportarCuentas.Click

        ' Asks for confirmation to replace when the existing catalog already has one or more
        ' accounts.
        If VOficina.NumeroCuentasCatalogoSAT() >= 1 Then
            If MsgBox("El Catalogo del SAT ya tiene Cuentas , deseas Remplazarlo ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Remplazar Catalogo de Cuentas del SAT") <> MsgBoxResult.Yes Then Exit Sub
        End If

        If MsgBox("Desea Importar el Catalogo del SAT al Sistema Contable", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Confirmar Cambios") = MsgBoxResult.Yes Then
            ' From here any runtime error jumps to xVio, which rolls back the open transaction.
            On Error GoTo xVio
            Cursor = Cursors.WaitCursor

            InsertaCatalogoSATTodos = True
            ' The old catalog's delete and all inserts share this transaction. It must be committed
            ' or rolled back below, and is cleared afterwards so it is not reused.
            Transa = Glb_cnnServer.BeginTransaction
            ' The previous catalog is handled in the same transaction as the inserts, so a
            ' rollback also undoes it.
            EliminaCatalogoSatAnterior(Transa)
            Fila = 0
            Do While Fila < Grid.Rows.Count
                ' Trim strips the indentation added during loading, so the level, account and name
                ' are stored without leading spaces.
                Nivel = Trim(Grid.Rows(Fila).Cells("ColNivel").Value.ToString)
                Cuenta = Trim(Grid.Rows(Fila).Cells("ColCuenta").Value.ToString)
                Nombre = Trim(Grid.Rows(Fila).Cells("ColNombre").Value.ToString)

                ' The first failed insert ends the loop, and the flag then sends control to the
                ' rollback branch.
                If InsertaCuentaCtbSAT(Nivel, Cuenta, Nombre, Transa) = False Then
                    InsertaCatalogoSATTodos = False : Exit Do
                End If

                lblProgreso.Text = (My.Application.Info.ProductName & " ( Importando Cuentas Contables : " & CStr(Fila + 1) & " ) ")
                lblProgreso.Refresh()
                Fila = Fila + 1
            Loop

            If InsertaCatalogoSATTodos = True Then
                Cursor = Cursors.Default
                Transa.Commit()
                Transa = Nothing
                MsgBox("El Catalogo de Cuentas del SAT se Importo Correctamente", MsgBoxStyle.Information, "Columnas Actualizadas")

                ' After a commit the grid, path and both buttons are reset, so a new import must
                ' start from browsing again.
                Grid.Rows.Clear()
                TxtDirectorio.Text = ""
                CmdCargarCuentas.Enabled = False
                CmdImportarCuentas.Enabled = False

            Else
                Cursor = Cursors.Default
                Transa.Rollback()
                Transa = Nothing
                MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Importar Catalogo del SAT")
            End If

            Exit Sub
' Reached on errors outside InsertaCuentaCtbSAT, such as when starting the transaction or reading
' a grid cell; it rolls back only if a transaction is still open.
xVio:
            Cursor = Cursors.Default
            If Not Transa Is Nothing Then
                Transa.Rollback()
                Transa = Nothing
            End If
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( ActualizarColumnas )")
        End If
    End Sub
    ''' <summary>
    ''' Inserts one row with parameters, enlisted in the caller's transaction; on error it shows the
    ''' message and returns False instead of raising, leaving the rollback to the caller.
    ''' </summary>
    Private Function InsertaCuentaCtbSAT(Nivel As String, Cuenta As String, Nombre As String, Transa As SqlTransaction) As Boolean
        On Error GoTo xVio

        Dim Sql As String = ""
        Sql = Sql & "" & " Insert into  " & Space(1)
        Sql = Sql & "" & " CuentasCtbSat" & Space(1)
        Sql = Sql & "" & " (Nivel,  " & Space(1)
        Sql = Sql & "" & " Cuenta,  " & Space(1)
        Sql = Sql & "" & " Nombre)  " & Space(1)
        Sql = Sql & "" & " Values(  " & Space(1)
        Sql = Sql & "" & " @Nivel,   " & Space(1)
        Sql = Sql & "" & " @Cuenta,  " & Space(1)
        Sql = Sql & "" & " @Nombre)  " & Space(1)
        ' The command must carry Transa because SqlClient rejects commands on a connection that
        ' has a pending local transaction unless they are enlisted in it.
        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer, Transa)
        Cmd.Parameters.AddWithValue("@Nivel", Trim(Nivel))
        Cmd.Parameters.AddWithValue("@Cuenta", Trim(Cuenta))
        Cmd.Parameters.AddWithValue("@Nombre", Trim(Nombre))
        Cmd.ExecuteNonQuery()

        Return True
        Exit Function
xVio:
        InsertaCuentaCtbSAT = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( InsertaCuentaCtbSAT )")

    End Function
    Private Sub CmdRegresar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdRegresar.Click
        Close()
    End Sub
    Private Sub Grid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub
End Class
