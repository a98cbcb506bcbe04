' Windows form for captured accounting vouchers (pólizas en captura). It loads a voucher's detail
' lines into Grid, checks each line's account and adds up its debits and credits. It also checks
' header fields when they lose focus and assigns folios from the voucher series. On accept it runs
' an insert, modify or delete, chosen by the text in TxtAccion ("ALTA", "MODIFICA" or "BAJA").
' MuestraPolizaDet fills the NumDebe, NumHaber, TotDebe and TotHaber fields and MuestraPanel reads
' them, so the summary panel shows the totals of the last detail load.
Imports System.IO.Stream
Imports System.Data.SqlClient
Imports System.Math
Imports System.Environment
Imports OfficeOpenXml
Imports System.Drawing

Partial Public Class frmCtbPoliza
    Inherits System.Windows.Forms.Form

#Region "Declaracion de Variables"

    ''' <summary>
    ''' NumDebe and NumHaber count the detail lines that carry a debit or a credit; MuestraPolizaDet
    ''' resets and fills them, and MuestraPanel shows them.
    ''' </summary>
    Dim Accion As Integer,
        NumDebe As Integer,
        NumHaber As Integer
    ''' <summary>
    ''' TotDebe and TotHaber hold the matching amount sums; NumAsientos is set back to zero before a
    ''' voucher is deleted.
    ''' </summary>
    Dim TotDebe As Decimal,
        TotHaber As Decimal,
        NumAsientos As Integer

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Reads the lines of one voucher in Renglon order and looks up each line's account in
    ''' CuentasCtb. It adds one grid row per line and keeps the debit and credit tallies, then
    ''' refreshes the summary panel.
    ''' </summary>
    Private Sub MuestraPolizaDet(ByVal Empresa As String, ByVal Poliza As String)

        ' Any runtime error jumps to L0, which closes both readers and shows the error text.
        On Error GoTo L0

        Dim NomCuenta As String
        Dim Afectable As Boolean
        Dim myRdx As SqlDataReader
        NumDebe = 0
        NumHaber = 0
        TotDebe = 0
        TotHaber = 0
        ' Counters are reset first so the totals reflect only this voucher; MaxRenglon is also set
        ' back to zero here.
        MaxRenglon = 0

        'Se cargan las polizas contables, engrid y por filtro'
        Dim Sql As String = "Select id_empresa, " & vbNewLine &
        "                       id_sucursal, " & vbNewLine &
        "                       id_cuentaCtb, " & vbNewLine &
        "                       Renglon, " & vbNewLine &
        "                       Debe, " & vbNewLine &
        "                       Haber, " & vbNewLine &
        "                       Concepto, " & vbNewLine &
        "                       Referencia, " & vbNewLine &
        "                       Coalesce(Sublibro,'') as Sublibro, " & vbNewLine &
        "                       Coalesce(NomSublibro,'') as NomSublibro " & vbNewLine &
        "                       From PolizasCapturaDet " & vbNewLine &
        " Where id_empresa = @Empresa " & "   " & vbNewLine &
        " And Poliza = @Poliza " & "    " & vbNewLine &
        " Order By Renglon " & "                 "

        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        ' A Nothing voucher id is sent as an empty string rather than a null parameter.
        Cmd.Parameters.AddWithValue("@Poliza", If(Poliza, ""))
        Dim Rs As SqlDataReader = Cmd.ExecuteReader
        ' The grid is cleared even when the voucher has no lines, so rows from a previously shown
        ' voucher never remain.
        Grid.Rows.Clear()

        If Rs.HasRows Then

            While Rs.Read

                ' A separate lookup runs for every detail line to fetch the account name and its
                ' posting flag.
                Sql = " Select Nombre, " & "                 " & vbNewLine & " Afectable From CuentasCtb"

                '15-ANG-2019
                Sql = Sql & " Where id_empresa = @Empresa " & vbNewLine
                Sql = Sql & " And   id_cuentactb = @Cuenta"

                Dim myCmdx As New SqlClient.SqlCommand(Sql, Glb_cnnServer)
                myCmdx.Parameters.AddWithValue("@Empresa", Rs!Id_Empresa)
                myCmdx.Parameters.AddWithValue("@Cuenta", Rs!Id_CuentaCtb)
                myRdx = myCmdx.ExecuteReader
                ' The Read result is not checked; HasRows below decides whether the account was
                ' found.
                myRdx.Read()

                If Not myRdx.HasRows Then

                    NomCuenta = "*** NO EXISTE ***"
                    Afectable = False

                Else

                    NomCuenta = Trim(myRdx("nombre"))
                    ' Only the first character of the flag counts, case-insensitively: "S" or "si"
                    ' makes the account postable, while "N" or an empty value does not.
                    If UCase(Mid(Trim(myRdx("afectable")), 1, 1)) = "S" Then

                        Afectable = True

                    Else

                        Afectable = False
                        ' For a non-postable account the name is replaced by a marker, so the real
                        ' name is not shown for that line.
                        NomCuenta = "*** NO ES AFECTABLE ***"

                    End If

                End If

                ' The lookup reader is closed inside the loop because a new one is opened for the
                ' next detail line.
                myRdx.Close()

                With Grid

                    ' Column order is line, account, branch, account name, debit, credit, concept,
                    ' reference, sub-ledger and sub-ledger name; amounts are formatted with two
                    ' decimals.
                    .Rows.Add(Trim(Rs!Renglon),
                                Trim(Rs!Id_CuentaCtb),
                                Trim(Rs!Id_Sucursal),
                                NomCuenta,
                                FormatNumber(Rs!Debe, 2),
                                FormatNumber(Rs!Haber, 2),
                                Trim(Rs!Concepto),
                                Trim(Rs!Referencia),
                                Trim(Rs!Sublibro),
                                Trim(Rs!NomSublibro))

                    ' Lines whose account is missing or non-postable are painted red with white
                    ' text so they stand out.
                    If Not Afectable Then

                        .Rows(.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Red
                        .Rows(.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.White

                    End If

                End With

                ' A line counts as a debit if Debe is nonzero, otherwise as a credit if Haber is
                ' nonzero. For example, Debe 100 and Haber 0 adds 100 to TotDebe. A line with both
                ' amounts nonzero adds only its debit, and a line with both at zero counts in
                ' neither tally.
                If Not Rs!Debe = 0 Then
                    TotDebe = TotDebe + Rs!Debe
                    NumDebe = NumDebe + 1
                Else
                    If Not Rs!Haber = 0 Then
                        TotHaber = TotHaber + Rs!Haber
                        NumHaber = NumHaber + 1
                    End If
                End If

            End While

        End If

        ' The panel is refreshed for every voucher, including one with no lines.
        MuestraPanel()

        ' Normal exit: the outer reader is closed here and both references are cleared before
        ' leaving.
        Rs.Close()
        Rs = Nothing
        myRdx = Nothing

        Exit Sub

L0:
        ' Either reader may still be open, depending on where the error occurred, so each is
        ' closed only if it exists and is not yet closed.
        If myRdx IsNot Nothing AndAlso Not myRdx.IsClosed Then myRdx.Close()
        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        Rs = Nothing
        myRdx = Nothing

        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Error al Mostrar Polizas en Captura Detalle )")

    End Sub

    ''' <summary>
    ''' Writes "(count) amount" into the debit, credit and difference boxes from the current
    ''' counters. The difference box is tinted pink when the voucher does not balance.
    ''' </summary>
    Private Sub MuestraPanel()

        TxtDebe.Text = "(" & FormatNumber(NumDebe, 0) & ") " & FormatNumber(TotDebe, 2)
        TxtHaber.Text = "(" & FormatNumber(NumHaber, 0) & ") " & FormatNumber(TotHaber, 2)
        ' Example: 3 debit lines totalling 1,500.00 and 2 credit lines totalling 1,200.00 give
        ' "(5) 300.00" in the difference box.
        TxtDescuadre.Text = "(" & FormatNumber(NumDebe + NumHaber, 0) & ") " & FormatNumber(TotDebe - TotHaber, 2)

        ' Balance is an exact Decimal comparison of the two totals.
        If TotDebe = TotHaber Then
            TxtDescuadre.BackColor = Color.White
        Else
            TxtDescuadre.BackColor = Color.LightPink
        End If

    End Sub

#End Region

#Region "Procedimientos"

    ''' <summary>
    ''' While adding or modifying, and unless BtnCancelar is set, any non-numeric control figure is
    ''' replaced with "0.00"; any numeric text, including decimals, is kept.
    ''' </summary>
    Private Sub TxtCifControl_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCifControl.LostFocus

        ' Valida que el introducido sea un entero.
        If Not BtnCancelar Then

            If (Trim(TxtAccion.Text) = "ALTA" Or Trim(TxtAccion.Text) = "MODIFICA") Then

                If Not IsNumeric(TxtCifControl.Text) Then TxtCifControl.Text = "0.00"

            End If

        End If

    End Sub

    ''' <summary>
    ''' A blank cheque amount silently becomes "0". Non-numeric text is reported, reset to "0" and
    ''' given focus back; this applies only while adding or modifying and BtnCancelar is not set.
    ''' </summary>
    Private Sub TxtImpCheque_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtImpCheque.LostFocus

        ' Valida que el Importe del Cheque sea numérico.
        If Not BtnCancelar Then

            If Trim(TxtAccion.Text) = "ALTA" Or Trim(TxtAccion.Text) = "MODIFICA" Then

                If Len(Trim(TxtImpCheque.Text)) = 0 Then
                    TxtImpCheque.Text = "0"
                    Exit Sub
                End If

                If Not IsNumeric(TxtImpCheque.Text) Then
                    MsgBox("El Importe del Cheque Introducido no es un Valor Válido.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Importe del Cheque Inválido.")
                    TxtImpCheque.Text = "0"
                    TxtImpCheque.Focus()
                    Exit Sub
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Fills the folio automatically only when the typed folio is not numeric and the series exists
    ''' for the company; a numeric folio typed by the user is kept as is.
    ''' </summary>
    Private Sub TxtFolioPoliza_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtFolioPoliza.LostFocus

        ' (13-Oct-2007): Obtiene el Siguiente Folio de la Póliza Actual de la Tabla de Series de Polizas

        If Trim(TxtAccion.Text) = "ALTA" Or Trim(TxtAccion.Text) = "MODIFICA" Then
            If Not IsNumeric(TxtFolioPoliza.Text) Then
                If ExisteSeriePolizas(Trim(CmbEmpresa.Text), Trim(CmbSerie.Text)) >= 1 Then

                    ' The folio from TraerNumPoliza is then zero-padded to six digits, so 42
                    ' becomes "000042"; values longer than six digits keep their full length.
                    TxtFolioPoliza.Text = TraerNumPoliza(Trim(CmbEmpresa.Text), Trim(CmbSerie.Text))      ' Se Asigna el folio a la Póliza Actual

                    ' Dependiendo del Número de Digitos que Tenga el Folio asi se Numeran las Polizas
                    TxtFolioPoliza.Text = String.Format("{0:000000}", CInt(TxtFolioPoliza.Text))

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Assigns the folio once both company and series are filled, but only while adding or
    ''' modifying. The special series "*" handles vouchers tied to a payment request.
    ''' </summary>
    Private Sub CmbSerie_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSerie.LostFocus

        ' Obtiene el Siguiente Folio de la Póliza Actual de la Tabla de Series de Polizas.

        If Trim(CmbEmpresa.Text) = "" Then Exit Sub
        If Trim(CmbSerie.Text) = "" Then Exit Sub
        If Trim(TxtAccion.Text) = "ALTA" Or Trim(TxtAccion.Text) = "MODIFICA" Then

            ' Vouchers whose origin table is SOLPAGO are forced onto series "*", whatever series
            ' was selected.
            If UCase(Trim(txtTablaOrigen.Text)) = "SOLPAGO" Then CmbSerie.Text = "*"

            TraerSeriePoliza()

            ' For series "*" the folio is the branch autonumber from its fifth character on, so
            ' "ABCD000157" gives "000157", and the folio box is locked. When adding, the date box
            ' is enabled and focused and the handler returns.
            If Trim(CmbSerie.Text) = "*" Then

                'Se asigna el numero de la Poliza y se mantiene el num de la Solicitud de pago
                TxtFolioPoliza.Text = Trim(Mid(TxtAutonumSuc.Text, 5))
                TxtFolioPoliza.Enabled = False
                If Trim(TxtAccion.Text) = "ALTA" Then
                    DpFecha.Enabled = True

                    If DpFecha.Enabled Then
                        DpFecha.Focus()
                    Else
                        TxtCifControl.Focus()
                    End If
                    Exit Sub
                End If

            Else

                ' Blank and unknown series are rejected only when adding; when modifying, a new
                ' folio is fetched without the existence check.
                If Trim(TxtAccion.Text) = "ALTA" Then

                    If Trim(CmbSerie.Text) = "" Then

                        MsgBox("La Serie de la Póliza no Puede Estar en Blanco, Debe Seleccionar una Serie de Pólizas Adecuada.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Serie en Blanco")
                        Exit Sub

                    End If

                    If ExisteSeriePolizas(Trim(CmbEmpresa.Text), Trim(CmbSerie.Text)) <= 0 Then

                        MsgBox("La Serie de la Póliza Registrada Para la Empresa '" & Trim(CmbEmpresa.Text) & "' No existe.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Serie de Póliza '" & Trim(CmbSerie.Text) & "' No Existe.")
                        Exit Sub

                    End If

                End If

                ' Non-"*" series always get a fresh folio here, replacing whatever was in the
                ' folio box.
                TxtFolioPoliza.Text = TraerNumPoliza(Trim(CmbEmpresa.Text), Trim(CmbSerie.Text))      ' Se Asigna el folio a la Póliza Actual

                ' Dependiendo del Número de Digitos que Tenga el Folio asi se Numeran las Polizas
                TxtFolioPoliza.Text = String.Format("{0:000000}", CInt(TxtFolioPoliza.Text))

            End If

        End If

    End Sub

    ''' <summary>
    ''' Cancelling sets the buttons back to browse mode, calls Reset and closes the form. The
    ''' "cancelled" message appears after the close call.
    ''' </summary>
    Private Sub CmdCancela_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancela.Click

        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False
        FramePolizas.Enabled = False
        CmdNuevo.Enabled = True
        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True
        Reset()
        Me.Close()
        MsgBox("Accion Cancelada", MsgBoxStyle.Critical, "Accion Cancelada")

    End Sub

    ''' <summary>
    ''' Validates the header and then runs the action named in TxtAccion. For ALTA and MODIFICA, a
    ''' successful save locks the header and re-enables the action buttons; BAJA closes the form on
    ''' success.
    ''' </summary>
    Private Sub CmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdAceptar.Click

        On Error GoTo L3

        Dim PolAlta(12) As String,
            PolModf(12) As String

        ' Poliza starts as the id shown on screen; BAJA deletes this id, and ALTA and MODIFICA
        ' replace it with the id returned by the save.
        Poliza = TxtPoliza.Text

        ' Blank amounts become "0" so the later CDbl conversion of the control figure does not
        ' fail.
        If Len(Trim(TxtCifControl.Text)) = 0 Then TxtCifControl.Text = "0"
        If Len(Trim(TxtImpCheque.Text)) = 0 Then TxtImpCheque.Text = "0"

        ' Company, series and concept are checked only for ALTA and MODIFICA, and each failure
        ' returns focus to the offending field.
        If Trim(TxtAccion.Text) = "ALTA" Or Trim(TxtAccion.Text) = "MODIFICA" Then

            If ExisteEmpresa(Trim(CmbEmpresa.Text)) <= 0 Then
                MsgBox("La empresa especificada no se localizo en la base de Datos" & _
                       ", Verifica Empresa", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Empresa no Existe")
                CmbEmpresa.Focus()
                Exit Sub
            End If

            ' Series "*" is exempt from the existence check because it is not looked up as a
            ' registered series.
            If Trim(CmbSerie.Text) <> "*" Then
                If ExisteSeriePolizas(Trim(CmbEmpresa.Text), Trim(CmbSerie.Text)) <= 0 Then
                    MsgBox("La serie de polizas especificada no se localizo en la base de Datos" & _
                           ", Verifica serie de polizas", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Empresa no Existe")
                    CmbSerie.Focus()
                    Exit Sub
                End If
            End If

            If Trim(TxtConcepto.Text) = "" Then
                MsgBox("Debe escribir algún concepto genérico para la póliza.", _
                        MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "No deje el Concepto en Blanco.")
                TxtConcepto.Focus()
                Exit Sub
            End If

        End If

        Select Case Trim(TxtAccion.Text)
            Case "ALTA"

                Serie = Trim(CmbSerie.Text)

                ' The company comes from Glb_Id_Empresa, not from CmbEmpresa, and the id slot is
                ' left blank because the insert routine returns the new id in Pols(0).
                PolAlta(0) = Glb_Id_Empresa.Trim                      ' Empresa
                PolAlta(1) = ""                             ' Identificador de la póliza.
                PolAlta(2) = Format(DpFecha.Value, "yyyy/MM/dd") ' Fecha de la póliza.
                PolAlta(3) = Trim(Serie)                    ' Serie de la póliza.
                PolAlta(4) = Trim(TxtConcepto.Text)         ' Concepto Genérico de la póliza.
                PolAlta(5) = Trim(TxtNomCheque.Text)        ' Nombre del Cheque Expedido.
                PolAlta(6) = TxtImpCheque.Text               ' Importe del Cheque Expedido.
                PolAlta(7) = Trim(TxtCifControl.Text)       ' Cifra de Control.
                PolAlta(8) = Trim(txtReferencia.Text)        ' Referencia de la Transacción
                PolAlta(9) = TxtAutonumSuc.Text             ' Autonumérico de la Sucursal 
                PolAlta(10) = txtMovOrigen.Text              ' Autonumérico del Documento Origen que genera la Póliza
                PolAlta(11) = txtTablaOrigen.Text            ' Tabla del Documento Origen que Genera La Póliza

                Dim Pols() As String = New String(4) {}

                Glb_cnnServer.Dispose()

                Pols = CONTA_Insertar_Poliza_Captura(PolAlta)

                ' Val turns the status in Pols(1) into a number and any nonzero value means a
                ' rollback, so "1" aborts while "0" or an empty string means success.
                If Val(Pols(1)) Then

                    MsgBox("La transacción se ha cancelado por completo.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub

                Else

                    Poliza = Pols(0)

                    MsgBox("La póliza '" & Poliza & "' fue grabada correctamente.", MsgBoxStyle.Information, _
                    "La Poliza " & sPoliza(Poliza) & " fue dada de Alta.")

                    Me.Text = "Agregando Póliza de Captura '" & sPoliza(Poliza) & "' (" & Poliza & ")"

                    ' Cifra keeps the saved control figure as a Double.
                    Cifra = CDbl(TxtCifControl.Text)

                    TxtPoliza.Text = Poliza

                    ' After a successful save the header frame is locked and the action buttons
                    ' are enabled again.
                    CmdAceptar.Enabled = False
                    CmdCancela.Enabled = False
                    FramePolizas.Enabled = False
                    FrameAcciones.Enabled = True

                End If
            Case "MODIFICA"

                ' Se Actualiza la Tabla de Polizas (Encabezado de la Poliza)

                Poliza = FormaPoliza(CmbEmpresa.Text, "", Format(DpFecha.Value, "yyyyMMdd"), CmbSerie.Text, TxtFolioPoliza.Text, Nothing)
                ' The id composed by FormaPoliza from company, date (yyyyMMdd), series and folio
                ' is shown at once; it is overwritten later with the id returned by the modify
                ' routine.
                TxtPoliza.Text = Poliza
                Serie = Trim(CmbSerie.Text)

                ' Slot 0 carries the previous id in PolizaAnt, so the modify routine can replace
                ' that voucher when the composed id differs.
                PolModf(0) = Trim(PolizaAnt)                ' Poliza Anterior a Eliminar'
                PolModf(1) = Format(DpFecha.Value, "yyyy/MM/dd") ' Fecha de la póliza.
                PolModf(2) = Trim(Serie)                       ' Serie de la póliza.
                PolModf(3) = Trim(TxtConcepto.Text)            ' Concepto Genérico de la póliza.
                PolModf(4) = Trim(TxtNomCheque.Text)           ' Nombre del Cheque Expedido.
                PolModf(5) = TxtImpCheque.Text                  ' Importe del Cheque Expedido.
                ' The integer 0 is stored as the string "0" in this String array.
                PolModf(6) = 0                                    ' Si Es efectivo o No
                PolModf(7) = Trim(TxtCifControl.Text)          ' Cifra de Control.
                PolModf(8) = Trim(txtReferencia.Text)          ' Referencia de la Transacción.
                PolModf(9) = TxtAutonumSuc.Text                ' Autonumérico de la Sucursal 
                ' The origin document fields are passed as Nothing on modify, unlike ALTA, which
                ' sends the origin autonumber and table.
                PolModf(10) = Nothing                               ' Autonumérico del Documento Origen que genera la Póliza
                PolModf(11) = Nothing                               ' Tabla del Documento Origen que Genera La Póliza
                PolModf(12) = Nothing                               ' Estatus del Documento Origen que Genera La Póliza

                Dim Pols() As String = New String(4) {}

                Glb_cnnServer.Dispose()

                Pols = CONTA_Modificar_Poliza_Captura(PolModf)

                If Val(Pols(1)) Then

                    MsgBox("La transacción se ha cancelado por completo.", MsgBoxStyle.Critical, "Roll Back Efectuado")
                    Exit Sub

                Else

                    Poliza = Pols(0)
                    ' The panel is redrawn from the counters of the last detail load; this method
                    ' does not recompute them.
                    MuestraPanel()

                    ' The wording depends on whether the returned id still matches PolizaAnt:
                    ' equal means edited in place, different means replaced.
                    If Poliza = PolizaAnt Then

                        MsgBox("La Póliza Contable " & sPoliza(Poliza) & vbCr & "se ha modificado Correctamente.", MsgBoxStyle.Information, "Poliza Modificada")

                    Else

                        MsgBox("La Póliza Contable " & sPoliza(PolizaAnt) & vbCr & "se ha reemplazado por la poliza '" & sPoliza(Poliza) & "", MsgBoxStyle.Information, _
                        "Poliza Reemplazada y Modificada Correctamente.")

                    End If

                    Cifra = CDbl(TxtCifControl.Text)

                    TxtPoliza.Text = Poliza
                    ' TxtEstatus takes the Estatus value and MetodoLlenado is called after the
                    ' header is locked.
                    TxtEstatus.Text = Estatus

                    CmdAceptar.Enabled = False
                    CmdCancela.Enabled = False
                    FramePolizas.Enabled = False
                    FrameAcciones.Enabled = True

                    MetodoLlenado()

                End If

            ' Deletion asks for confirmation first and does nothing if the user answers No.
            Case "BAJA"
                ' Se Elimina la Póliza de Captura
                If MsgBox("Desea eliminar ésta póliza '" & sPoliza(Poliza) & "' definitivamente de Pólizas en Captura?", _
                  MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Eliminar ésta Póliza?") = MsgBoxResult.No Then

                    Exit Sub

                End If

                NumAsientos = 0

                Glb_cnnServer.Dispose()

                ' Ejecucion de Borrado.
                If Not SP_EliminarPolizaCaptura(CmbEmpresa.Text.Trim, Poliza) Then

                    ' When SP_EliminarPolizaCaptura reports failure, the cursor is reset and the
                    ' form stays open.
                    Me.Cursor = Cursors.Default
                    MsgBox("No Se Ha Completado Correctamente el Procedimiento Debido a" & _
                    " Un Error, Revise el Error y Trate de Nuevo la Operación.", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, _
                    "Roll Back con Poliza '" & sPoliza(Poliza) & ".")
                    Exit Sub

                End If

                ' On success Activar is cleared before the form closes.
                Activar = False
                Me.Close()
                Exit Sub

        End Select

        ' Reached after a successful ALTA or MODIFICA, or when TxtAccion holds none of the three
        ' actions.
        CmdNuevo.Focus()
        Exit Sub

' Any runtime error in the handler ends here with only the error text shown.
L3:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error Polizas")

    End Sub

    ''' <summary>
    ''' Reads the current folio of a company series and moves it one step forward inside the
    ''' caller's transaction, returning the new value. It returns 0 when the series is missing, the
    ''' update matches no row or an error occurs.
    ''' </summary>
    Private Function TraerFolio(ByVal Empresa As String, ByVal Serie As String, ByVal Transa As SqlTransaction) As Long

        On Error GoTo L0

        'Se consulta Folio y se actualiza folio+1

        TraerFolio = 0
        Dim Folio As Long

        Dim Sql As String

        Sql = "" & "" & vbNewLine
        Sql = Sql & " Select        " & vbNewLine
        Sql = Sql & " Folio         " & vbNewLine
        Sql = Sql & " From Series   " & vbNewLine
        Sql = Sql & " Where id_empresa = @Empresa " & "   " & vbNewLine
        Sql = Sql & " And Serie        = @Serie " & "     " & vbNewLine

        ' Both commands join Transa, so the read and the increment commit or roll back with the
        ' caller's work.
        Dim Cmd As New SqlClient.SqlCommand(Sql, Glb_cnnServer, Transa)
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        Cmd.Parameters.AddWithValue("@Serie", Trim(Serie))
        Dim Rs As SqlDataReader = Cmd.ExecuteReader

        If Rs.HasRows Then

            Rs.Read()
            Folio = Rs!Folio

            Rs.Close()
            Rs = Nothing

            ' The update also requires Folio to still equal the value just read, so a folio
            ' changed elsewhere in the meantime matches no row.
            Sql = " Update Series Set Folio = " & (Folio + 1)
            Sql = Sql & " Where id_empresa  = @Empresa"
            Sql = Sql & " And Serie         = @Serie " & "        "
            Sql = Sql & " And Folio         = @Folio"

            Dim Cmd2 As New SqlClient.SqlCommand(Sql, Glb_cnnServer, Transa)
            Cmd2.Parameters.AddWithValue("@Empresa", Trim(Empresa))
            Cmd2.Parameters.AddWithValue("@Serie", Trim(Serie))
            Cmd2.Parameters.AddWithValue("@Folio", Folio)
            RecAfe = Cmd2.ExecuteNonQuery

            ' Example: a stored folio of 57 is updated to 58 and 58 is returned; if the row no
            ' longer holds 57, no row is affected and 0 is returned.
            If RecAfe > 0 Then Return Folio + 1

        End If

        ' Reached when the series does not exist or the update matched no row; the reader is
        ' closed here only on the no-row path, since it was already closed before the update.
        If Rs IsNot Nothing Then Rs.Close()
        Rs = Nothing
        Exit Function

' On error any open reader is closed, the message is shown and 0 is returned.
L0:

        If Rs IsNot Nothing AndAlso Not Rs.IsClosed Then Rs.Close()
        TraerFolio = 0
        Rs = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error al Actualizar el Folio de La Serie")
        Return TraerFolio

    End Function

#End Region

End Class
