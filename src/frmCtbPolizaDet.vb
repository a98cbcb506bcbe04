' Edits the detail rows of one accounting entry stored in PolizasCapturaDet, in one of four modes
' read from TxtAccion at load: add, modify, view or delete. Load sets up the controls for the mode
' and recomputes the entry totals inside a transaction. Except when adding, it then shows the row
' named by TxtRenglon through MuestraAsiento. CmdAceptar_Click validates the input, writes the row
' and calls pubTotalizaPoliza on the same transaction, committing only if both succeed, then
' refreshes the debit and credit totals through MuestraTotales. LostFocus checks keep each row on
' one side at two decimals, and are skipped while the pointer is over the cancel button through
' the BtnCancelar flag.
Imports elraVia.Conexiones
Imports elraVia.NetVariables
Imports elraVia.VOficina
Imports System.Math
Imports System.Data.SqlClient
Public Class frmCtbPolizaDet
    ''' <summary>
    ''' Current row number. Load sets it from TxtRenglon, and the add, modify and view branches of
    ''' CmdAceptar_Click overwrite it. The delete confirmation shows it.
    ''' </summary>
    Dim Renglon As Long
    Dim Cuenta, Poliza, Accion As String
    Dim CuentaExterna As Boolean
    Dim Estatus As String
    ''' <summary>
    ''' Sums of the debit and credit columns for the whole entry, refreshed by MuestraTotales after
    ''' each committed change.
    ''' </summary>
    Dim TotDebe, TotHaber As Decimal
    Dim Renglones, MaxRenglon As Long
    Dim Sw_Activate As Boolean
    ''' <summary>
    ''' One transaction field is shared by Load and every branch of CmdAceptar_Click, so each write
    ''' path begins a new transaction here before issuing commands.
    ''' </summary>
    Dim Transa As SqlClient.SqlTransaction
    ''' <summary>
    ''' Only "ALTA" and "MODIFICA" enable the six entry controls; any other text, including
    ''' "CONSULTA" and "ELIMINA", disables them. The branch office combo and the sub-ledger checkbox
    ''' are not touched here.
    ''' </summary>
    Private Sub ActivaControles(Accion As String)
        Select Case Trim(UCase(Accion))
            Case "ALTA"
                Me.TxtConcepto.Enabled = True
                Me.TxtCuentaContable.Enabled = True
                Me.BtnBuscaCuenta.Enabled = True
                Me.txtHaber.Enabled = True
                Me.TxtDebe.Enabled = True
                Me.txtReferencia.Enabled = True
            Case "MODIFICA"
                Me.TxtConcepto.Enabled = True
                Me.TxtCuentaContable.Enabled = True
                Me.BtnBuscaCuenta.Enabled = True
                Me.txtHaber.Enabled = True
                Me.TxtDebe.Enabled = True
                Me.txtReferencia.Enabled = True
            Case Else
                Me.TxtConcepto.Enabled = False
                Me.TxtCuentaContable.Enabled = False
                Me.BtnBuscaCuenta.Enabled = False
                Me.txtHaber.Enabled = False
                Me.TxtDebe.Enabled = False
                Me.txtReferencia.Enabled = False
        End Select
    End Sub

    Private Sub frmCtbPolizaDet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the cancel flag on close, because closing through CmdCancelar leaves it True from
        ' the mouse events.
        BtnCancelar = False
    End Sub

    ''' <summary>
    ''' TxtPoliza, TxtAccion, TxtRenglon and TxtCifControl must already hold their values when the
    ''' form loads, because everything here reads them. Poliza is captured once and is later reused
    ''' by the modify branch.
    ''' </summary>
    Private Sub frmCtbPolizaDet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Poliza = Me.TxtPoliza.Text
        Conexiones.pubRellenarCboSucursales(CboSucursal, False, Glb_TipoSucursales_Contabilidad)
        CboSucursal.Text = ""

        ' Any unrecognised or empty mode falls to the view setup. Only a non-empty mode reaches
        ' the totals and row loading below.
        Select Case Trim(TxtAccion.Text)
            Case "ALTA"
                Accion = 1
                InicializaAsiento()
                TxtLeyenda.Text = "Agregando asientos..."
                ActivaControles("ALTA")
                Me.CmdAceptar.Text = "&Agregar"
                Me.CmdCancelar.Text = "&Salir"
                TxtCuentaContable.Focus()

            Case "MODIFICA"
                Accion = 2
                TxtLeyenda.Text = "Modificando asientos..."
                ActivaControles("MODIFICA")
                Me.CmdAceptar.Text = "&Modificar"
                Me.CmdCancelar.Text = "&Cancelar"
                TxtCuentaContable.Focus()

            Case "CONSULTA"
                Accion = 3
                TxtLeyenda.Text = "Consultando asientos..."
                ActivaControles("CONSULTA")
                Me.CmdAceptar.Text = "Si&Guiente"
                Me.CmdCancelar.Text = "&Salir"

            Case "ELIMINA"
                Accion = 4
                TxtLeyenda.Text = "Eliminando asientos..."
                ActivaControles("ELIMINA")
                Me.CmdAceptar.Text = "&Eliminar"
                Me.CmdCancelar.Text = "&Cancelar"

            Case Else
                Accion = 3
                TxtLeyenda.Text = "Consultando asientos..."
                ActivaControles("CONSULTA")
                Me.CmdAceptar.Text = "Si&Guiente"
                Me.CmdCancelar.Text = "&Salir"
        End Select

        ' pubTotalizaPoliza receives this text, so a non-numeric value is replaced by "0" before
        ' any call.
        If Not IsNumeric(Me.TxtCifControl.Text) Then Me.TxtCifControl.Text = "0"

        If Len(Trim(TxtAccion.Text)) > 0 Then
            Glb_cnnServer.Dispose()
            Transa = Glb_cnnServer.BeginTransaction

            ' The totals are recomputed and committed before they are displayed, so MuestraTotales
            ' reads figures that match the stored rows.
            If Not pubTotalizaPoliza(Me.TxtPoliza.Text, False, Me.TxtCifControl.Text, Transa) Then
                Transa.Rollback()
                MsgBox("Problemas al totalizar la póliza.", MsgBoxStyle.Exclamation, "Poliza " & Poliza)
                Exit Sub
            Else
                Transa.Commit()
                MuestraTotales()

                ' Add mode starts from a blank row. The other modes load the existing row, and the
                ' form closes if that row number does not exist in the entry.
                If Trim(Me.TxtAccion.Text) = "ALTA" Then
                    InicializaAsiento()
                Else
                    Renglon = Val(Me.TxtRenglon.Text)

                    If Not MuestraAsiento(TxtPoliza.Text, TxtRenglon.Text) Then
                        MsgBox("El asiento indicado N° " & Renglon & " de la póliza no ha sido localizado.",
                               MsgBoxStyle.Critical, "Póliza " & TxtPoliza.Text)
                        Me.Close()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub TxtCuentaContable_GotFocus(sender As Object, e As EventArgs) Handles TxtCuentaContable.GotFocus
        pubResalta(Me.TxtCuentaContable)
    End Sub

    ''' <summary>
    ''' Runs only in add or modify mode and only when focus is not heading to the cancel button. An
    ''' empty account sends focus to the search button. A typed account must pass three checks in
    ''' this order, each returning focus to the field on failure: it exists for the company, Afe is
    ''' "SI", and Baja is "NO".
    ''' </summary>
    Private Sub TxtCuentaContable_LostFocus(sender As Object, e As EventArgs) Handles TxtCuentaContable.LostFocus
        If Not BtnCancelar Then
            If Trim(TxtCuentaContable.Text) = "" Then
                BtnBuscaCuenta.Focus()
            Else
                If Me.TxtAccion.Text = "ALTA" Or Me.TxtAccion.Text = "MODIFICA" Then
                    If Trim(Me.TxtCuentaContable.Text) <> "" Then
                        If DatosCuentaCtb(Trim(Me.TxtEmpresa.Text), Trim(Me.TxtCuentaContable.Text)) Then
                            Me.txtNombreCuenta.Text = NomCuenta
                            Me.TxtAfectable.Text = Afe
                            Afe = Afe
                            Baja = Baja
                        Else
                            MsgBox("La Cuenta que ha Introducido No Existe en la Base de Datos.", MsgBoxStyle.Critical, "Cuenta '" & Trim(Me.TxtCuentaContable.Text) & "' no existe.")
                            Me.TxtCuentaContable.Focus()
                            Exit Sub
                        End If

                        If Trim(Afe) <> "SI" Then
                            MsgBox("La cuenta digitada, no es un nivel afectable. ", MsgBoxStyle.Critical, "Cuenta no Afectable.")
                            Me.TxtCuentaContable.Focus()
                            Exit Sub
                        End If

                        If Trim(Baja) <> "NO" Then
                            MsgBox("La cuenta digitada se encuentra dada de baja (logica). " & Me.TxtCuentaContable.Text, MsgBoxStyle.Critical, "Cuenta Dada de Baja")
                            Me.TxtCuentaContable.Focus()
                            Exit Sub
                        End If
                    Else
                        BtnBuscaCuenta.Focus()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' TxtDebe has a second LostFocus handler further down, and both run on the same event. This
    ''' one also defaults a non-numeric credit to "0.00" before comparing the two sides.
    ''' </summary>
    Private Sub TxtDebe_LostFocus(sender As Object, e As EventArgs) Handles TxtDebe.LostFocus
        If Not BtnCancelar Then
            If Not IsNumeric(TxtDebe.Text) Then
                MsgBox("El importe introducido en el Haber no es numerico.", MsgBoxStyle.Critical, "Campo no es Numérico.")
                TxtDebe.Text = "0"
                TxtDebe.Focus()
                Exit Sub
            End If

            If Not IsNumeric(Me.txtHaber.Text) Then Me.txtHaber.Text = "0.00"

            ' A row carries an amount on one side only. For example, debit 150 with credit 0
            ' passes, but debit 150 with credit 20 is rejected.
            If CDec(TxtDebe.Text) <> 0 And CDec(txtHaber.Text) <> 0 Then
                MsgBox("No puede introducir un importe en el haber cuando ya ha introducido un importe en el debe.", MsgBoxStyle.Critical, "El Debe ya Tiene Valor")
                TxtDebe.Text = "0"
                TxtDebe.Focus()
                Exit Sub
            End If

            If Not Revisa2Decimales(CDec(TxtDebe.Text)) Then
                MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                TxtDebe.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles all four modes. Any runtime error jumps to L4, which restores the cursor and
    ''' shows the message. A transaction that is still open is rolled back there.
    ''' </summary>
    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        ' The user-facing checks in the add and modify branches run before any transaction is
        ' opened, so leaving early there has nothing to roll back.
        On Error GoTo L4
        Dim QryTexto As String

        Me.Cursor = Cursors.WaitCursor

        Select Case Trim(TxtAccion.Text)
            Case "ALTA"
                ' The checks below run in a fixed order: account, decimals on each side, one side
                ' only, branch office, then employee sub-ledger when the checkbox is set. Each one
                ' resets the cursor before its message.
                If Len(Trim(TxtCuentaContable.Text)) = 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Debe introducir una cuenta contable en el asiento.", MsgBoxStyle.Critical, "Sin Cuenta.")
                    TxtCuentaContable.Focus()
                    Exit Sub
                End If

                If Not Revisa2Decimales(CDec(txtHaber.Text)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                    txtHaber.Focus()
                    Exit Sub
                End If

                If Not Revisa2Decimales(CDec(TxtDebe.Text)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                    TxtDebe.Focus()
                    Exit Sub
                End If

                If CDec(TxtDebe.Text) <> 0 And CDec(txtHaber.Text) <> 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No Puede indicar valores en el Debe y en el Haber.", MsgBoxStyle.Critical, "Valores en el Asiento.")
                    TxtDebe.Focus()
                    Exit Sub
                End If

                ' ExisteSucursal returning 0 for this company and branch blocks the insert. An
                ' empty combo is rejected the same way.
                Dim esSucursal As Integer = ExisteSucursal(Trim(TxtEmpresa.Text), Trim(CboSucursal.Text))
                If esSucursal = 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("La Sucursal debe ser especificada obligatoriamente. Revisa Exista Sucursal.", MsgBoxStyle.Critical, "Sucursal por Asiento Contable.")
                    CboSucursal.Focus()
                    Exit Sub
                End If

                If chkSublibro.Checked = True Then
                    If Len(Trim(txt_Id_Empleado.Text)) <= 0 Then
                        Me.Cursor = Cursors.Default
                        MsgBox("El sublibro debe ser especificado .", MsgBoxStyle.Critical, "Sublibro Requerido por Asiento Contable.")
                        txt_Id_Empleado.Focus()
                        Exit Sub
                    End If
                End If

                ' The row number is fetched again at save time rather than taken from TxtRenglon,
                ' and a result of zero or less aborts before any insert.
                Renglon = NumRenglonPoliza(Trim(Me.TxtPoliza.Text))

                Transa = Glb_cnnServer.BeginTransaction

                If Renglon <= 0 Then
                    Me.Cursor = Cursors.Default
                    Transa.Rollback()
                    MsgBox("Error al incrementar el ultimo asiento.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                Dim insertNewAsiento As String = ""

                insertNewAsiento = insertNewAsiento & " Insert into           "
                insertNewAsiento = insertNewAsiento & " PolizasCapturaDet (   "
                insertNewAsiento = insertNewAsiento & " id_empresa,   "
                insertNewAsiento = insertNewAsiento & " id_sucursal,  "
                insertNewAsiento = insertNewAsiento & " fecha,    "
                insertNewAsiento = insertNewAsiento & " serie,    "
                insertNewAsiento = insertNewAsiento & " numero,   "
                insertNewAsiento = insertNewAsiento & " poliza,   "
                insertNewAsiento = insertNewAsiento & " renglon,  "
                insertNewAsiento = insertNewAsiento & " periodo,  "
                insertNewAsiento = insertNewAsiento & " id_cuentactb, "
                insertNewAsiento = insertNewAsiento & " nomcuenta,    "
                insertNewAsiento = insertNewAsiento & " concepto,     "
                insertNewAsiento = insertNewAsiento & " debe,         "
                insertNewAsiento = insertNewAsiento & " haber,        "
                insertNewAsiento = insertNewAsiento & " Sublibro,        "
                insertNewAsiento = insertNewAsiento & " TipoSublibro,        "
                insertNewAsiento = insertNewAsiento & " TbSublibro,        "
                insertNewAsiento = insertNewAsiento & " NomSublibro,        "
                insertNewAsiento = insertNewAsiento & " referencia,   "
                insertNewAsiento = insertNewAsiento & " autonumsuc)   "
                insertNewAsiento = insertNewAsiento & " Values    (   "
                insertNewAsiento = insertNewAsiento & "@id_empresa,           "
                insertNewAsiento = insertNewAsiento & "@id_sucursal,          "
                insertNewAsiento = insertNewAsiento & "@fecha,"
                insertNewAsiento = insertNewAsiento & "@serie,             "
                insertNewAsiento = insertNewAsiento & "@numero,       "
                insertNewAsiento = insertNewAsiento & "@poliza,                  "
                insertNewAsiento = insertNewAsiento & "@renglon,                         "
                insertNewAsiento = insertNewAsiento & "@periodo, "
                insertNewAsiento = insertNewAsiento & "@id_cuentactb,    "
                insertNewAsiento = insertNewAsiento & "@nomcuenta,      "
                insertNewAsiento = insertNewAsiento & "@concepto,          "
                insertNewAsiento = insertNewAsiento & "@debe,   "
                insertNewAsiento = insertNewAsiento & "@haber,  "
                ' When the employee box is blank, literal empty sub-ledger values are written and
                ' the matching parameters are never added. When the checkbox has been unchecked,
                ' the box holds "0", which is non-empty, so this branch writes "0" and "NO
                ' APLICA".
                If Len(Trim(txt_Id_Empleado.Text)) > 0 Then
                    insertNewAsiento = insertNewAsiento & "@sublibro,  "
                    insertNewAsiento = insertNewAsiento & "'Empleados',  "
                    insertNewAsiento = insertNewAsiento & "'NomEmpleados',  "
                    insertNewAsiento = insertNewAsiento & "@nomsublibro,  "
                Else
                    insertNewAsiento = insertNewAsiento & "0,  "
                    insertNewAsiento = insertNewAsiento & "'',  "
                    insertNewAsiento = insertNewAsiento & "'',  "
                    insertNewAsiento = insertNewAsiento & "'',  "
                End If
                insertNewAsiento = insertNewAsiento & "@referencia,        "
                insertNewAsiento = insertNewAsiento & "@autonumsuc)        "

                Dim cmdInsert As New SqlClient.SqlCommand(insertNewAsiento, Glb_cnnServer, Transa)
                cmdInsert.Parameters.AddWithValue("@id_empresa", Trim(TxtEmpresa.Text))
                cmdInsert.Parameters.AddWithValue("@id_sucursal", Trim(CboSucursal.Text))
                ' The date is sent as text. The period is the four-digit year followed by the
                ' two-digit month, six characters in all.
                cmdInsert.Parameters.AddWithValue("@fecha", Format(DpFecha.Value, "yyyy/MM/dd"))
                cmdInsert.Parameters.AddWithValue("@serie", Trim(TxtSerie.Text))
                cmdInsert.Parameters.AddWithValue("@numero", Trim(TxtFolioPoliza.Text))
                cmdInsert.Parameters.AddWithValue("@poliza", TxtPoliza.Text)
                cmdInsert.Parameters.AddWithValue("@renglon", CStr(Renglon))
                cmdInsert.Parameters.AddWithValue("@periodo", Format(DpFecha.Value, "yyyyMM"))
                cmdInsert.Parameters.AddWithValue("@id_cuentactb", Trim(TxtCuentaContable.Text))
                cmdInsert.Parameters.AddWithValue("@nomcuenta", Trim(txtNombreCuenta.Text))
                cmdInsert.Parameters.AddWithValue("@concepto", Trim(TxtConcepto.Text))
                ' FormatNumber turns the text into a two-decimal string under the current culture.
                ' For example, "1234.5" becomes "1,234.50" where the comma is the group separator.
                cmdInsert.Parameters.AddWithValue("@debe", FormatNumber(TxtDebe.Text, 2))
                cmdInsert.Parameters.AddWithValue("@haber", FormatNumber(txtHaber.Text, 2))
                If Len(Trim(txt_Id_Empleado.Text)) > 0 Then
                    cmdInsert.Parameters.AddWithValue("@sublibro", txt_Id_Empleado.Text)
                    cmdInsert.Parameters.AddWithValue("@nomsublibro", Trim(txtNomEmpleado.Text))
                End If
                cmdInsert.Parameters.AddWithValue("@referencia", Trim(txtReferencia.Text))
                cmdInsert.Parameters.AddWithValue("@autonumsuc", Trim(txtAutonumSuc.Text))

                ' Zero affected rows is treated as a failure and rolls back the open transaction.
                RecAfe = cmdInsert.ExecuteNonQuery

                If RecAfe <= 0 Then
                    Me.Cursor = Cursors.Default
                    Transa.Rollback()
                    MsgBox("Error al insertar el renglon en la Polizas, la transacción se ha cancelado.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                If Not IsNumeric(Me.TxtCifControl.Text) Then Me.TxtCifControl.Text = "0"

                ' The insert and the recalculation of the entry totals share Transa, so a failed
                ' recalculation also undoes the inserted row.
                If Not pubTotalizaPoliza(Trim(TxtPoliza.Text), False, Me.TxtCifControl.Text, Transa) Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("Error al totalizar polizas en polizascaptura , la transacción se ha cancelado.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                Transa.Commit()
                MuestraTotales()
                TxtLeyenda.Text = "Asiento agregado."
                ' After a successful add, the form stays open with a fresh blank row for the next
                ' entry.
                InicializaAsiento()
                TxtCuentaContable.Focus()
                Me.Cursor = Cursors.Default

            Case "MODIFICA"
                If Len(Trim(TxtCuentaContable.Text)) = 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("Debe introducir una cuenta en el asiento.", MsgBoxStyle.Critical, "Sin Cuenta.")
                    TxtCuentaContable.Focus()
                    Exit Sub
                End If

                If Not Revisa2Decimales(CDec(txtHaber.Text)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                    txtHaber.Focus()
                    Exit Sub
                End If

                If Not Revisa2Decimales(CDec(TxtDebe.Text)) Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                    TxtDebe.Focus()
                    Exit Sub
                End If

                If CDec(TxtDebe.Text) <> 0 And CDec(txtHaber.Text) <> 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("No Puede indicar valores en el Debe y en el Haber.", MsgBoxStyle.Critical, "Valores en el Asiento.")
                    TxtDebe.Focus()
                    Exit Sub
                End If

                ' Unlike the add branch, modify only requires the branch office text to be
                ' non-empty and does not look it up.
                If CboSucursal.Text.Trim.Length <= 0 Then
                    Me.Cursor = Cursors.Default
                    MsgBox("La Sucursal debe ser especificada obligatoriamente.", MsgBoxStyle.Critical, "Sucursal por Asiento Contable.")
                    CboSucursal.Focus()
                    Exit Sub
                End If

                QryTexto = " Update PolizasCapturaDet"
                QryTexto = QryTexto & " Set id_cuentactb  = @id_cuentactb,  "
                QryTexto = QryTexto & " Id_sucursal  = @id_sucursal,          "
                QryTexto = QryTexto & " Nomcuenta      = @nomcuenta,    "
                QryTexto = QryTexto & " Concepto       = @concepto,        "
                ' The sub-ledger columns are updated only when an employee id is present, so a
                ' blank id leaves the stored sub-ledger values unchanged.
                If Len(Trim(txt_Id_Empleado.Text)) > 0 Then
                    QryTexto = QryTexto & " Sublibro       = @sublibro,        "
                    QryTexto = QryTexto & " TipoSublibro       = 'EMPLEADOS',        "
                    QryTexto = QryTexto & " TbSublibro       = 'NOMEMPLEADOS',        "
                    QryTexto = QryTexto & " NomSublibro       = @nomsublibro,        "
                End If
                QryTexto = QryTexto & " Debe           = @debe, "
                QryTexto = QryTexto & " Haber          = @haber,"
                QryTexto = QryTexto & " Referencia     = @referencia,      "
                QryTexto = QryTexto & " Autonumsuc     = @autonumsuc       "
                QryTexto = QryTexto & " Where Poliza   = @poliza           "
                QryTexto = QryTexto & " And Renglon    = @renglon          "

                Transa = Glb_cnnServer.BeginTransaction

                Dim cmdUpdate As New SqlClient.SqlCommand(QryTexto, Glb_cnnServer, Transa)
                cmdUpdate.Parameters.AddWithValue("@id_cuentactb", Trim(TxtCuentaContable.Text))
                cmdUpdate.Parameters.AddWithValue("@id_sucursal", Trim(CboSucursal.Text))
                cmdUpdate.Parameters.AddWithValue("@nomcuenta", Trim(txtNombreCuenta.Text))
                cmdUpdate.Parameters.AddWithValue("@concepto", Trim(TxtConcepto.Text))
                If Len(Trim(txt_Id_Empleado.Text)) > 0 Then
                    cmdUpdate.Parameters.AddWithValue("@sublibro", Trim(txt_Id_Empleado.Text))
                    cmdUpdate.Parameters.AddWithValue("@nomsublibro", Trim(txtNomEmpleado.Text))
                End If
                cmdUpdate.Parameters.AddWithValue("@debe", FormatNumber(Me.TxtDebe.Text, 2))
                cmdUpdate.Parameters.AddWithValue("@haber", FormatNumber(Me.txtHaber.Text, 2))
                cmdUpdate.Parameters.AddWithValue("@referencia", Trim(Me.txtReferencia.Text))
                cmdUpdate.Parameters.AddWithValue("@autonumsuc", Trim(Me.txtAutonumSuc.Text))
                cmdUpdate.Parameters.AddWithValue("@poliza", Trim(Me.TxtPoliza.Text))
                cmdUpdate.Parameters.AddWithValue("@renglon", Trim(Me.TxtRenglon.Text))

                RecAfe = cmdUpdate.ExecuteNonQuery

                If RecAfe <= 0 Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("La transacción se ha cancelado.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                ' Totals here use the Poliza value captured at load, not the current TxtPoliza
                ' text.
                If Not pubTotalizaPoliza(Poliza, False, Me.TxtCifControl.Text, Transa) Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("Error al totalizar polizas en polizascaptura , la transacción se ha cancelado.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                Transa.Commit()
                MuestraTotales()
                Me.Cursor = Cursors.Default
                MsgBox("Asiento modificado, presione 'Aceptar' para el siguiente", MsgBoxStyle.Information, "Poliza")
                ' After a successful change, the form moves to the next row number. If no row has
                ' that number, for example when rows 1, 2 and 4 exist and row 2 was just saved,
                ' the form closes.
                Renglon = Val(Me.TxtRenglon.Text) + 1
                Me.TxtRenglon.Text = Renglon
                If MuestraAsiento(TxtPoliza.Text, TxtRenglon.Text) Then
                    Me.TxtCuentaContable.Focus()
                Else
                    Me.Close()
                End If

            Case "ELIMINA"
                ' The prompt shows the Renglon field set at load, while the delete itself uses
                ' TxtRenglon.
                If MsgBox("Desea eliminar éste renglón '" & Renglon & "' definitivamente de la Póliza?",
                           MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar éste Renglón?") <> MsgBoxResult.Yes Then
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                Transa = Glb_cnnServer.BeginTransaction

                QryTexto = " Delete PolizasCapturaDet "
                QryTexto = QryTexto & " Where Poliza = @poliza "
                QryTexto = QryTexto & " And Renglon = @renglon "

                Dim cmdDelete As New SqlClient.SqlCommand(QryTexto, Glb_cnnServer, Transa)
                cmdDelete.Parameters.AddWithValue("@poliza", Trim(Me.TxtPoliza.Text))
                cmdDelete.Parameters.AddWithValue("@renglon", Trim(Me.TxtRenglon.Text))

                RecAfe = cmdDelete.ExecuteNonQuery

                ' Only a negative count aborts, so a delete that matched no row still recalculates
                ' and commits.
                If RecAfe < 0 Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("La transacción ha sido cancelada por completo.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                If Not IsNumeric(Me.TxtCifControl.Text) Then Me.TxtCifControl.Text = "0"

                If Not pubTotalizaPoliza(Me.TxtPoliza.Text, False, Me.TxtCifControl.Text, Transa) Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("Error al totalizar polizas en polizascaptura , la transacción se ha cancelado.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub
                End If

                Transa.Commit()
                MuestraTotales()
                Me.Cursor = Cursors.Default
                ' Delete mode handles a single row and then closes the form.
                Me.Close()

            Case "CONSULTA"
                ' View mode steps forward one row number per click and closes at the first number
                ' with no row.
                Renglon = Val(Me.TxtRenglon.Text) + 1
                Me.TxtRenglon.Text = Renglon

                If Not MuestraAsiento(TxtPoliza.Text, TxtRenglon.Text) Then
                    Me.Close()
                End If
        End Select

        Me.Cursor = Cursors.Default
        Exit Sub

' Control reaches here only through On Error, because the normal path leaves at the Exit Sub
' above. Transa.Connection becomes Nothing once a transaction has been committed or rolled back,
' so a transaction left finished by an earlier click is not touched.
L4:     Me.Cursor = Cursors.Default
        If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
        MsgBox(Err.Description, vbOKOnly, "Error al Aceptar")
    End Sub

    Private Sub Reset()
        Me.TxtDebe.Text = "0"
        Me.txtHaber.Text = "0"
        Me.TxtCuentaContable.Text = ""
        Me.txtNombreCuenta.Text = ""
    End Sub

    ''' <summary>
    ''' Second handler on the same event. When all checks pass, it rewrites the debit as a
    ''' two-decimal string, for example "150" becomes "150.00".
    ''' </summary>
    Private Sub TxtDebe_LostFocus() Handles TxtDebe.LostFocus
        If Not BtnCancelar Then
            If Not IsNumeric(Me.TxtDebe.Text) Then
                MsgBox("El importe introducido en el Debe no es numerico.", MsgBoxStyle.Critical, "Campo no es Numérico.")
                TxtDebe.Text = "0"
                TxtDebe.Focus()
                Exit Sub
            End If

            If CDec(TxtDebe.Text) <> 0 And CDec(txtHaber.Text) <> 0 Then
                TxtDebe.Text = "0"
                MsgBox("No puede introducir un importe en el debe cuando ya ha introducido un importe en el haber.", MsgBoxStyle.Critical, "El haber ya tiene valor en este Asiento")
                TxtDebe.Focus()
                Exit Sub
            End If

            If Not Revisa2Decimales(CDec(TxtDebe.Text)) Then
                MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                Me.TxtDebe.Focus()
                Exit Sub
            End If

            TxtDebe.Text = FormatNumber(TxtDebe.Text, 2)
        End If
    End Sub

    Private Sub txtHaber_GotFocus(sender As Object, e As EventArgs) Handles txtHaber.GotFocus
        pubResalta(Me.txtHaber)
    End Sub

    ''' <summary>
    ''' Mirrors the debit check for the credit side: numeric, not both sides non-zero, at most two
    ''' decimals, then reformatted to two decimals.
    ''' </summary>
    Private Sub TxtHaber_LostFocus() Handles txtHaber.LostFocus
        If Not BtnCancelar Then
            If Not IsNumeric(Me.txtHaber.Text) Then
                MsgBox("El importe introducido en el Haber no es numerico.", MsgBoxStyle.Critical, "Campo no es Numérico.")
                txtHaber.Text = "0"
                txtHaber.Focus()
                Exit Sub
            End If

            If CDec(TxtDebe.Text) <> 0 And CDec(txtHaber.Text) <> 0 Then
                MsgBox("No puede introducir un importe en el haber cuando ya ha introducido un importe en el debe.", MsgBoxStyle.Critical, "El debe ya tiene valor en este asiento")
                txtHaber.Text = "0"
                txtHaber.Focus()
                Exit Sub
            End If

            If Not Revisa2Decimales(CDec(txtHaber.Text)) Then
                MsgBox("No puede introducir más de dos decimales.", MsgBoxStyle.Critical, Me.Text)
                txtHaber.Focus()
                Exit Sub
            End If

            txtHaber.Text = FormatNumber(txtHaber.Text, 2)
        End If
    End Sub

    Private Sub InicializaAsiento()
        ' With On Error Resume Next, a failure in one assignment does not stop the rest.
        ' TxtRenglon shows the next row number only as a preview, because the insert fetches its
        ' own.
        On Error Resume Next
        TxtCuentaContable.Text = ""
        txtNombreCuenta.Text = ""
        TxtDebe.Text = "0"
        txtHaber.Text = "0"
        TxtRenglon.Text = NumRenglonPoliza(Trim(TxtPoliza.Text))
        TxtCuentaContable.Focus()
        CboSucursal.Text = ""
    End Sub

    ''' <summary>
    ''' The parameters hide the form fields of the same names, so loading a row changes neither
    ''' field. It returns False when the row is missing. It also returns False after an error,
    ''' because Exit Function at L0 leaves the default result.
    ''' </summary>
    Private Function MuestraAsiento(ByVal Poliza As String, ByVal Renglon As String) As Boolean
        On Error GoTo L0
        Dim cdpControlador As SqlClient.SqlCommand
        Dim drdRegistros As SqlClient.SqlDataReader
        Dim QryTexto As String
        Dim strSublibro As String

        QryTexto = ""
        QryTexto = QryTexto & " Select Renglon,   "
        QryTexto = QryTexto & " id_Empresa,       "
        QryTexto = QryTexto & " id_Sucursal,      "
        QryTexto = QryTexto & " id_CuentaCtb,     "
        ' Coalesce maps NULL account names, sub-ledger ids and sub-ledger names to '' or 0 before
        ' they reach the Trim and CStr calls below.
        QryTexto = QryTexto & " Coalesce(NomCuenta,'') as NomCuenta,        "
        QryTexto = QryTexto & " Concepto,         "
        QryTexto = QryTexto & " Debe,             "
        QryTexto = QryTexto & " Haber,            "
        QryTexto = QryTexto & " Referencia,       "
        QryTexto = QryTexto & " Coalesce(Sublibro,0) Sublibro,Coalesce(NomSublibro,'') NomSublibro,       "
        QryTexto = QryTexto & " AutoNumSuc       "
        QryTexto = QryTexto & " From PolizasCapturaDet                    "
        QryTexto = QryTexto & " Where  Poliza  = @poliza   "
        QryTexto = QryTexto & " And    Renglon = @renglon  "

        cdpControlador = New SqlClient.SqlCommand(QryTexto, Glb_cnnServer)
        cdpControlador.Parameters.AddWithValue("@poliza", Trim(Poliza))
        cdpControlador.Parameters.AddWithValue("@renglon", Trim(Renglon))
        drdRegistros = cdpControlador.ExecuteReader

        If Not drdRegistros.HasRows Then
            drdRegistros.Close()
            drdRegistros = Nothing
            Return False
        Else
            drdRegistros.Read()
        End If

        TxtCuentaContable.Text = Trim(drdRegistros("Id_CuentaCtb"))
        ' Eligibility is looked up with the company already shown on the form, before TxtEmpresa
        ' is replaced by the row's company on the next line.
        TxtAfectable.Text = EsAfectableCuentaCtb(Trim(drdRegistros("Id_CuentaCtb")), Trim(TxtEmpresa.Text))
        TxtEmpresa.Text = Trim(drdRegistros("Id_Empresa"))
        strSublibro = Trim(CStr(drdRegistros("sublibro")))

        ' A NULL sublibro comes back as 0, which is treated the same as no sublibro.
        If Len(RTrim(strSublibro)) > 0 And strSublibro <> "0" Then
            ' Setting Checked fires chkSublibro_CheckedChanged when the state changes, and that
            ' handler overwrites both employee boxes. The boxes must therefore be filled after
            ' this line, or the loaded values would be lost.
            chkSublibro.Checked = True
            txt_Id_Empleado.Text = Trim(strSublibro)
            txtNomEmpleado.Text = CStr(drdRegistros("NomSublibro"))
        Else
            chkSublibro.Checked = False
            txt_Id_Empleado.Text = ""
            txtNomEmpleado.Text = ""
        End If

        txtNombreCuenta.Text = Trim(drdRegistros("NomCuenta"))
        TxtConcepto.Text = Trim(drdRegistros("Concepto"))
        CboSucursal.Text = Trim(drdRegistros("Id_Sucursal"))
        TxtDebe.Text = FormatNumber(drdRegistros("Debe"), 2)
        txtHaber.Text = FormatNumber(drdRegistros("Haber"), 2)
        txtReferencia.Text = Trim(drdRegistros("Referencia"))
        txtAutonumSuc.Text = Trim(drdRegistros("Autonumsuc"))

        drdRegistros.Close()
        drdRegistros = Nothing

        ' Returning here keeps the normal path from falling into the L0 error block.
        Return True

L0:     If drdRegistros IsNot Nothing AndAlso Not drdRegistros.IsClosed Then drdRegistros.Close()
        drdRegistros = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( Error al Mostrar Polizas en Captura )")
        Exit Function
    End Function

    ''' <summary>
    ''' Both totals come from the stored rows of the entry. A difference colours the bar pink and
    ''' sets the status. For example, debit 100.00 and credit 80.00 show an imbalance of 20.00 and
    ''' "DESCUADRE", while equal sums give "AGREGAR" on white.
    ''' </summary>
    Private Sub MuestraTotales()
        TotDebe = TotalDebeHaberPolizaCaptura(Trim(TxtEmpresa.Text), TxtPoliza.Text, "DEBE")
        TotHaber = TotalDebeHaberPolizaCaptura(Trim(TxtEmpresa.Text), TxtPoliza.Text, "HABER")

        txtTotDebe.Text = FormatNumber(TotDebe, 2)
        txtTotHaber.Text = FormatNumber(TotHaber, 2)
        txtTotDescuadre.Text = FormatNumber(TotDebe - TotHaber, 2)

        If TotDebe <> TotHaber Then
            Estatus = "DESCUADRE"
            BarraTotales.BackColor = Color.LightPink
        Else
            Estatus = "AGREGAR"
            BarraTotales.BackColor = Color.White
        End If

        txtEstatus.Text = Estatus
    End Sub

    ''' <summary>
    ''' Scales by 100 and compares the result with its integer part. For example, 12.34 becomes 1234
    ''' and passes, while 12.345 becomes 1234.5 against 1234 and fails. Negative amounts work the
    ''' same way because -1234 equals Int(-1234). An error leaves the default False.
    ''' </summary>
    Private Function Revisa2Decimales(ByVal Importe As Decimal) As Boolean
        On Error Resume Next
        Dim ImporteRev As Decimal
        Revisa2Decimales = False
        Importe = Importe * 100
        ImporteRev = Int(Importe)

        If Importe = ImporteRev Then Revisa2Decimales = True
    End Function

    Private Sub TxtConcepto_GotFocus(sender As Object, e As EventArgs) Handles TxtConcepto.GotFocus
        pubResalta(Me.TxtConcepto)
    End Sub

    ''' <summary>
    ''' Entering or hovering over the cancel button raises BtnCancelar so the LostFocus validations
    ''' stand down. Leaving the button clears it again.
    ''' </summary>
    Private Sub CmdCancelar_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancelar.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseHover(sender As Object, e As EventArgs) Handles CmdCancelar.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancelar_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancelar.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdCancelar_Click(sender As Object, e As EventArgs) Handles CmdCancelar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns focus to the concept field until it holds non-blank text, unless the pointer is on
    ''' the cancel button.
    ''' </summary>
    Private Sub TxtConcepto_LostFocus(sender As Object, e As EventArgs) Handles TxtConcepto.LostFocus
        If Not BtnCancelar Then
            If Len(Trim(Me.TxtConcepto.Text)) = 0 Then
                MsgBox("El concepto del asiento no puede estar vacio.", MsgBoxStyle.Critical, "Concepto está en Blanco.")
                Me.TxtConcepto.Focus()
                Exit Sub
            End If
        End If
    End Sub

    Private Sub BtnBuscaCuenta_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta.Click
        ' NumCuentaContable is cleared first so that a selector closed without a choice leaves the
        ' account unchanged.
        NumCuentaContable = ""
        On Error Resume Next

        FrmSelCuentaContable.ShowDialog()

        If Trim(NumCuentaContable) <> "" Then
            Me.TxtCuentaContable.Text = NumCuentaContable
            ' A chosen account goes through the same existence, Afe and Baja checks as a typed
            ' one.
            TxtCuentaContable_LostFocus(sender, e)
        End If
    End Sub

    Private Sub BtnAgregarCentroCostoConta_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub TxtCuentaContable_TextChanged(sender As Object, e As EventArgs) Handles TxtCuentaContable.TextChanged

    End Sub

    Private Sub BtnBuscarEmpleado_Click(sender As Object, e As EventArgs) Handles BtnBuscarEmpleado.Click
        On Error Resume Next
        ' The employee globals are copied after the dialog closes whether or not a choice was made
        ' there.
        frmSelEmpleado_ctatctb.ShowDialog()
        txt_Id_Empleado.Text = Glb_Id_Empleado
        txtNomEmpleado.Text = Glb_Nombre_Empleado
    End Sub

    Private Sub chkSublibro_CheckedChanged(sender As Object, e As EventArgs) Handles chkSublibro.CheckedChanged
        ' Checking the box clears both employee boxes for entry. Unchecking disables them and
        ' stores "0" with "NO APLICA", which the insert then writes as the sub-ledger values.
        If chkSublibro.Checked = True Then
            txt_Id_Empleado.Enabled = True
            BtnBuscarEmpleado.Enabled = True
            txt_Id_Empleado.Text = ""
            txtNomEmpleado.Text = ""
        Else
            txt_Id_Empleado.Enabled = False
            BtnBuscarEmpleado.Enabled = False
            txt_Id_Empleado.Text = "0"
            txtNomEmpleado.Text = "NO APLICA"
        End If
    End Sub
End Class
