' Handles the actions of the accounting-poliza capture form: renumbering a poliza, opening the
' line-detail form, the Cancel/Exit mouse flag and importing lines from Excel. Modifica_Poliza
' re-keys a poliza inside the caller's transaction by copying its header and detail rows to the
' new key with current form values, deleting the old rows and repointing MovtosInvent. The add,
' modify, consult and delete handlers all fill frmCtbPolizaDet with an action code plus the
' poliza's key fields, show it modally and then reload Grid through MuestraPolizaDet. Mouse events
' on CmdCancela and CmdSalir raise the shared BtnCancelar flag, which makes CmbEmpresa_LostFocus
' skip its series reload and company check.
Imports System.Data.SqlClient

Partial Public Class frmCtbPoliza
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves poliza PolizaAnt to key Poliza in five steps, all on Transa: copy header, copy detail,
    ''' delete old detail, delete old header, update MovtosInvent. The copies must come first
    ''' because each INSERT ... SELECT reads the old rows as its source. Commit or rollback is left
    ''' to whoever holds Transa. Returns True only when the last step is reached.
    ''' </summary>
    Private Function Modifica_Poliza(ByVal PolizaAnt As String, ByVal Poliza As String, ByVal Transa As SqlClient.SqlTransaction) As Boolean
        ' Assigning to the function name sets the return value, so every path that stops early
        ' returns False.
        Modifica_Poliza = False
        Dim Comando As SqlClient.SqlCommand
        Dim strQ As String
        ' Actualiza la póliza de Captura
        strQ = " Insert Into "
        strQ = strQ & " PolizasCaptura ( "
        strQ = strQ & " Id_Empresa,   "
        strQ = strQ & " Id_Sucursal,  "
        strQ = strQ & " Fecha,        "
        strQ = strQ & " Serie,        "
        strQ = strQ & " Numero,       "
        strQ = strQ & " Poliza,       "
        strQ = strQ & " Periodo,      "
        strQ = strQ & " Renglones,    "
        strQ = strQ & " Concepto,     "
        strQ = strQ & " Debe,         "
        strQ = strQ & " Haber,        "
        strQ = strQ & " Usuario,      "
        strQ = strQ & " FechaCap,     "
        strQ = strQ & " Estatus,      "
        strQ = strQ & " NomCheque,    "
        strQ = strQ & " ImpCheque,    "
        strQ = strQ & " Cifra,        "
        strQ = strQ & " FUM,          "
        strQ = strQ & " Referencia,   "
        strQ = strQ & " AutoNumSuc,   "
        strQ = strQ & " folio_aclaracion )    "
        strQ = strQ & " Select        "
        strQ = strQ & "id_Empresa,    "
        strQ = strQ & "id_Sucursal,   "
        strQ = strQ & "@Fecha, "
        strQ = strQ & "@Serie As serie,        "
        strQ = strQ & "@Numero As Numero, "
        strQ = strQ & "@Poliza AS poliza,                    "
        strQ = strQ & "@Periodo,     "
        strQ = strQ & " renglones,                             "
        strQ = strQ & " @Concepto,      "
        strQ = strQ & " debe,          "
        strQ = strQ & " haber,         "
        strQ = strQ & " @Usuario, "
        strQ = strQ & " fechacap,      "
        strQ = strQ & " estatus,       "
        strQ = strQ & " @NomCheque,    "
        strQ = strQ & "@ImpCheque,     "
        strQ = strQ & "@Cifra,    "
        strQ = strQ & " @Fum As Fum, "
        strQ = strQ & " @Referencia, "
        strQ = strQ & " Autonumsuc,           "
        strQ = strQ & " Folio_aclaracion      "
        strQ = strQ & " From PolizasCaptura   "
        strQ = strQ & " Where Poliza = @PolizaAnt "
        ' The command gets Transa because a SqlCommand on a connection with a pending local
        ' transaction must be enlisted in it before it can run.
        Comando = New SqlClient.SqlCommand(strQ, Conexiones.Glb_cnnServer, Transa)
        Comando.Parameters.AddWithValue("@Fecha", Format(Me.DpFecha.Value, "yyyy/MM/dd"))
        Comando.Parameters.AddWithValue("@Serie", Trim(Me.CmbSerie.Text))
        Comando.Parameters.AddWithValue("@Numero", Trim(Me.TxtFolioPoliza.Text))
        Comando.Parameters.AddWithValue("@Poliza", Poliza)
        ' Periodo is the six-digit year and month of the chosen date. Fecha above uses the same
        ' date as slash-separated text.
        Comando.Parameters.AddWithValue("@Periodo", Format(Me.DpFecha.Value, "yyyyMM"))
        Comando.Parameters.AddWithValue("@Concepto", Trim(Me.TxtConcepto.Text))
        Comando.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Comando.Parameters.AddWithValue("@NomCheque", Trim(Me.TxtNomCheque.Text))
        ' CDbl throws on empty or non-numeric text. That happens here, before any statement has
        ' run, so the exception reaches the caller with nothing written by this method. Otherwise
        ' the round trip through Double normalises the text: "1,234.50" under a culture that uses
        ' a comma for thousands becomes "1234.5".
        Comando.Parameters.AddWithValue("@ImpCheque", CStr(CDbl(Me.TxtImpCheque.Text)))
        Comando.Parameters.AddWithValue("@Cifra", CStr(CDbl(Me.TxtCifControl.Text)))
        ' FUM stamps the local clock at the moment of the call, to the second.
        Comando.Parameters.AddWithValue("@Fum", Format(Date.Now, "yyyy/MM/dd HH:mm:ss"))
        Comando.Parameters.AddWithValue("@Referencia", Trim(Me.txtReferencia.Text))
        Comando.Parameters.AddWithValue("@PolizaAnt", PolizaAnt)
        Dim Reng_Afect As Long
        Reng_Afect = Comando.ExecuteNonQuery

        ' Zero rows means no header exists under PolizaAnt. The detail is then left untouched and
        ' the function returns False.
        If Reng_Afect <= 0 Then
            MsgBox("No se grabó el maestro de la poliza en captura.", MsgBoxStyle.Critical, "Poliza '" & Poliza & "'")
        Else
            ' Actualiza el detalle de la póliza de Captura
            strQ = " Insert Into "
            strQ = strQ & " PolizasCapturaDet (   "
            strQ = strQ & " Id_Empresa ,          "
            strQ = strQ & " Id_Sucursal,  "
            strQ = strQ & " Fecha,        "
            strQ = strQ & " Serie,        "
            strQ = strQ & " Numero,       "
            strQ = strQ & " Poliza,       "
            strQ = strQ & " Renglon,      "
            strQ = strQ & " Periodo,      "
            strQ = strQ & " id_cuentactb, "
            strQ = strQ & " NomCuenta,    "
            strQ = strQ & " Concepto,     "
            strQ = strQ & " id_cuentactb2,"
            strQ = strQ & " nomcuenta2,   "
            strQ = strQ & " concepto2,    "
            strQ = strQ & " Debe,         "
            strQ = strQ & " Haber,        "
            strQ = strQ & " Referencia,   "
            strQ = strQ & " AutoNumSuc)   "
            strQ = strQ & " Select        "
            strQ = strQ & " id_Empresa,   "
            strQ = strQ & " id_Sucursal,  "
            strQ = strQ & "@Fecha, "
            strQ = strQ & "@Serie As serie,   "
            strQ = strQ & "@Numero AS numero, "
            strQ = strQ & " @Poliza AS poliza,   "
            strQ = strQ & " Renglon,  "
            strQ = strQ & " @Periodo,"
            strQ = strQ & " id_cuentactb,     "
            strQ = strQ & " nomcuenta,        "
            strQ = strQ & " concepto,         "
            strQ = strQ & " id_cuentactb2,    "
            strQ = strQ & " nomcuenta2,       "
            strQ = strQ & " concepto2,        "
            strQ = strQ & " debe,             "
            strQ = strQ & " haber,            "
            strQ = strQ & " referencia,       "
            strQ = strQ & " autonumsuc        "
            strQ = strQ & " From PolizasCapturaDet"
            strQ = strQ & " Where Poliza = @PolizaAnt "
            Comando = New SqlClient.SqlCommand(strQ, Conexiones.Glb_cnnServer, Transa)
            Comando.Parameters.AddWithValue("@Fecha", Format(Me.DpFecha.Value, "yyyy/MM/dd"))
            Comando.Parameters.AddWithValue("@Serie", Me.CmbSerie.Text)
            Comando.Parameters.AddWithValue("@Numero", Trim(Me.TxtFolioPoliza.Text))
            Comando.Parameters.AddWithValue("@Poliza", Poliza)
            Comando.Parameters.AddWithValue("@Periodo", Format(Me.DpFecha.Value, "yyyyMM"))
            Comando.Parameters.AddWithValue("@PolizaAnt", PolizaAnt)
            Reng_Afect = Comando.ExecuteNonQuery

            ' Only a negative count stops the process here, so a poliza with zero detail lines
            ' still continues to the deletes. The header check above treats zero as failure.
            If Reng_Afect < 0 Then
                MsgBox("No se grabó el detalle de la poliza de la poliza en captura.", MsgBoxStyle.Critical, "Poliza '" & Poliza & "'")
            Else
                ' Elimina el Detalle de la Póliza de Captura
                strQ = ""
                strQ = strQ & " Delete PolizasCapturaDet "
                strQ = strQ & " Where Poliza = @PolizaAnt"
                Comando = New SqlClient.SqlCommand(strQ, Conexiones.Glb_cnnServer, Transa)
                Comando.Parameters.AddWithValue("@PolizaAnt", PolizaAnt)
                Reng_Afect = Comando.ExecuteNonQuery

                If Reng_Afect < 0 Then
                    MsgBox("No se pudo eliminar el detalle de la póliza en Captura.", MsgBoxStyle.Critical, "Póliza '" & Poliza & "'")
                    Modifica_Poliza = False
                Else
                    ' eLIMINA eL Encabezado de la Póliza de Captura
                    strQ = ""
                    strQ = strQ & " Delete PolizasCaptura             "
                    strQ = strQ & " Where Poliza = @PolizaAnt"
                    Comando = New SqlClient.SqlCommand(strQ, Conexiones.Glb_cnnServer, Transa)
                    Comando.Parameters.AddWithValue("@PolizaAnt", PolizaAnt)
                    Reng_Afect = Comando.ExecuteNonQuery

                    If Reng_Afect < 0 Then
                        MsgBox("No se pudo eliminar el encabezado de la póliza en Captura.", MsgBoxStyle.Critical, "Póliza '" & Poliza & "'")
                        Modifica_Poliza = False
                    Else
                        ' Inventory movements that point to the old poliza are repointed to the
                        ' new key. The affected count is not checked, so having no matching
                        ' movements still gives True.
                        strQ = ""
                        strQ = strQ & " Update MovtosInvent                   "
                        strQ = strQ & " Set Poliza    = @Poliza      "
                        strQ = strQ & " Where Poliza  = @PolizaAnt   "
                        Comando = New SqlClient.SqlCommand(strQ, Conexiones.Glb_cnnServer, Transa)
                        Comando.Parameters.AddWithValue("@Poliza", Poliza)
                        Comando.Parameters.AddWithValue("@PolizaAnt", PolizaAnt)
                        Reng_Afect = Comando.ExecuteNonQuery
                        Modifica_Poliza = True
                    End If
                End If
            End If
        End If
    End Function

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the series combo for the typed company, clears its selection and warns when
    ''' ExisteEmpresa returns zero or less. The whole block is skipped while BtnCancelar is set, so
    ''' leaving the combo by clicking Cancel or Exit does not trigger the reload or the message. The
    ''' OK/Cancel answer to the message is not read.
    ''' </summary>
    Private Sub CmbEmpresa_LostFocus(sender As Object, e As EventArgs) Handles CmbEmpresa.LostFocus
        If Not BtnCancelar Then
            pubRellenarCboSeries(Me.CmbSerie, Trim(Me.CmbEmpresa.Text), False, Trim(Me.CmbSerie.Text))
            Me.CmbSerie.SelectedIndex = -1
            If ExisteEmpresa(Trim(Me.CmbEmpresa.Text)) <= 0 Then
                MsgBox("La empresa especificada no se localizo en la base de Datos, Verifica Empresa", vbOKCancel + vbInformation, "Empresa no Existe")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the detail form in ALTA mode with the poliza, company, serie, folio, concept and date.
    ''' The form is used through its default instance, so values set here persist on that shared
    ''' instance. After the modal dialog closes, Grid is reloaded so new lines appear.
    ''' </summary>
    Private Sub CmdNuevo_Click(sender As Object, e As EventArgs) Handles CmdNuevo.Click
        frmCtbPolizaDet.Text = "Agregar Asientos a Poliza : " & Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtAccion.Text = "ALTA"
        frmCtbPolizaDet.TxtPoliza.Text = Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtEmpresa.Text = Trim(Me.CmbEmpresa.Text)
        frmCtbPolizaDet.TxtSerie.Text = Trim(Me.CmbSerie.Text)
        frmCtbPolizaDet.TxtFolioPoliza.Text = Trim(Me.TxtFolioPoliza.Text)
        frmCtbPolizaDet.TxtConcepto.Text = Trim(Me.TxtConcepto.Text)
        frmCtbPolizaDet.DpFecha.Value = Me.DpFecha.Value
        frmCtbPolizaDet.ShowDialog()
        Call MuestraPolizaDet(Me.CmbEmpresa.Text, Me.TxtPoliza.Text)
    End Sub

    ''' <summary>
    ''' Enter and Hover on Cancel both raise BtnCancelar, and Leave clears it. The flag is already
    ''' true when the click moves focus off CmbEmpresa, and its LostFocus handler reads it at that
    ''' moment.
    ''' </summary>
    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter

        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub


    ''' <summary>
    ''' Same flag handling for the Exit button, so closing the form also skips the company
    ''' validation.
    ''' </summary>
    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' Reads the line number from the ColRenglon cell of the current row with CInt, which throws if
    ''' the cell text is not numeric. It then opens the detail form in MODIFICA mode for that
    ''' Renglon and reloads Grid afterwards. An empty grid only shows a message.
    ''' </summary>
    Private Sub CmdModificar_Click(sender As Object, e As EventArgs) Handles CmdModificar.Click
        If Me.Grid.Rows.Count >= 1 Then
            Me.Renglon = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColRenglon").Value.ToString())
        Else
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If
        frmCtbPolizaDet.Text = "Modificar Asiento de Poliza : " & Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtAccion.Text = "MODIFICA"
        frmCtbPolizaDet.TxtPoliza.Text = Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtEmpresa.Text = Trim(Me.CmbEmpresa.Text)
        frmCtbPolizaDet.TxtSerie.Text = Trim(Me.CmbSerie.Text)
        frmCtbPolizaDet.TxtFolioPoliza.Text = Trim(Me.TxtFolioPoliza.Text)
        frmCtbPolizaDet.TxtRenglon.Text = Trim(CStr(Renglon))
        frmCtbPolizaDet.DpFecha.Value = Me.DpFecha.Value
        frmCtbPolizaDet.ShowDialog()
        Call MuestraPolizaDet(Me.CmbEmpresa.Text, Me.TxtPoliza.Text)
    End Sub

    ''' <summary>
    ''' Same row selection as modify, with action CONSULTA. Grid is still reloaded when the dialog
    ''' closes.
    ''' </summary>
    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        If Me.Grid.Rows.Count >= 1 Then
            Me.Renglon = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColRenglon").Value.ToString())
        Else
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If


        frmCtbPolizaDet.Text = "Consultar Asiento de Poliza : " & Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtAccion.Text = "CONSULTA"
        frmCtbPolizaDet.TxtPoliza.Text = Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtEmpresa.Text = Trim(Me.CmbEmpresa.Text)
        frmCtbPolizaDet.TxtSerie.Text = Trim(Me.CmbSerie.Text)
        frmCtbPolizaDet.TxtFolioPoliza.Text = Trim(Me.TxtFolioPoliza.Text)
        frmCtbPolizaDet.TxtRenglon.Text = Trim(CStr(Renglon))
        frmCtbPolizaDet.DpFecha.Value = Me.DpFecha.Value
        frmCtbPolizaDet.ShowDialog()
        Call MuestraPolizaDet(Me.CmbEmpresa.Text, Me.TxtPoliza.Text)

    End Sub

    ''' <summary>
    ''' Same row selection, passing ELIMINA as the action code with that Renglon. Grid is reloaded
    ''' afterwards to show the current lines.
    ''' </summary>
    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click
        If Me.Grid.Rows.Count >= 1 Then
            Me.Renglon = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColRenglon").Value.ToString())
        Else
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        frmCtbPolizaDet.Text = "Consultar Asiento de Poliza : " & Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtAccion.Text = "ELIMINA"
        frmCtbPolizaDet.TxtPoliza.Text = Trim(Me.TxtPoliza.Text)
        frmCtbPolizaDet.TxtEmpresa.Text = Trim(Me.CmbEmpresa.Text)
        frmCtbPolizaDet.TxtSerie.Text = Trim(Me.CmbSerie.Text)
        frmCtbPolizaDet.TxtFolioPoliza.Text = Trim(Me.TxtFolioPoliza.Text)
        frmCtbPolizaDet.TxtRenglon.Text = Trim(CStr(Renglon))
        frmCtbPolizaDet.DpFecha.Value = Me.DpFecha.Value
        frmCtbPolizaDet.ShowDialog()
        Call MuestraPolizaDet(Me.CmbEmpresa.Text, Me.TxtPoliza.Text)
    End Sub

    ''' <summary>
    ''' Clicking a ColRenglon cell opens the selected line in CONSULTA mode. The condition uses And
    ''' rather than AndAlso, so both sides are always evaluated. Unlike the button handlers, Grid is
    ''' not reloaded after the dialog closes.
    ''' </summary>
    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        If UCase(Me.Grid.Columns(e.ColumnIndex).Name) = "COLRENGLON" And Me.Grid.CurrentCell.RowIndex < Me.Grid.Rows.Count Then
            Me.Renglon = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColRenglon").Value.ToString())
            frmCtbPolizaDet.Text = "Consultar Asiento de Poliza : " & Trim(Me.TxtPoliza.Text)
            frmCtbPolizaDet.TxtAccion.Text = "CONSULTA"
            frmCtbPolizaDet.TxtPoliza.Text = Trim(Me.TxtPoliza.Text)
            frmCtbPolizaDet.TxtEmpresa.Text = Trim(Me.CmbEmpresa.Text)
            frmCtbPolizaDet.TxtSerie.Text = Trim(Me.CmbSerie.Text)
            frmCtbPolizaDet.TxtFolioPoliza.Text = Trim(Me.TxtFolioPoliza.Text)
            frmCtbPolizaDet.TxtRenglon.Text = Trim(CStr(Renglon))
            frmCtbPolizaDet.DpFecha.Value = Me.DpFecha.Value
            frmCtbPolizaDet.ShowDialog()

        End If

    End Sub

    ''' <summary>
    ''' Lets the user pick one spreadsheet, starting on the desktop, and loads it into Grid with
    ''' ImportExcellToDataGridView. The poliza is sent to CONTA_SP_ImportarPolizaCaptura only when
    ''' at least one row was loaded and TxtDescuadre reads exactly zero. Cancelling the dialog does
    ''' nothing.
    ''' </summary>
    Private Sub CmdImportar_Click(sender As Object, e As EventArgs) Handles CmdImportar.Click
        Dim ofd As New OpenFileDialog
        ofd.Title = "Seleccionar archivos"
        ofd.Filter = "Archivos Excel(*.xls;*.xlsx)|*.xls;*xlsx|Todos los archivos(*.*)|*.*"
        ofd.Multiselect = False
        ofd.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        If ofd.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ImportExcellToDataGridView(ofd.FileName)
            If Grid.Rows.Count = 0 Then
                MsgBox("Debe Importar Registros", vbCritical, "Error de información")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The imbalance must be zero before saving. CDbl throws if TxtDescuadre is empty or
            ' not numeric.
            If CDbl(Me.TxtDescuadre.Text) <> 0 Then
                MsgBox("Debe verificar el descuadre de la póliza", vbCritical, "Error de información")
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Passes the global company, an empty string, the user, the trimmed poliza and the
            ' grid itself. The cursor is reset to default on this path and on both early exits.
            CONTA_SP_ImportarPolizaCaptura(Glb_Id_Empresa, "", Glb_Usuario, Trim(TxtPoliza.Text), Grid)
            Me.Cursor = Cursors.Default
        End If
        ofd = Nothing

    End Sub


End Class
