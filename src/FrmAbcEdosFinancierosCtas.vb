' Maintains the accounting accounts attached to one report concept of a financial statement: lists
' them in a grid and adds or removes entries through SP_InsertaCtasRepEdoCtb and
' SP_EliminaCtasRepEdoCtb. On load it fills both branch combos and then the grid. After each
' successful add or delete it clears the account fields and reloads the grid through RellenaGrid,
' which runs the parameterized query built by EstableceSql. The report and concept text boxes feed
' both the grid filter and the insert and delete arguments. The account name, filled on lost focus
' or from the selection dialog, decides whether an add may go ahead.
Imports System.Data.SqlClient
Public Class FrmAbcEdosFinancierosCtas
    Dim id, cto As String
    Dim id_detalle As Integer
    Dim tipo As String
    ''' <summary>
    ''' Appended to the message shown when no account was entered.
    ''' </summary>
    Dim titulo As String = "Cuenta de reporte contable"
    Private Sub FormateaGrid()

    End Sub
    ''' <summary>
    ''' Clears only the account entry fields, so report, concept, branch and filter stay put and the
    ''' grid reload that follows keeps the same filter.
    ''' </summary>
    Private Sub Reset()

        TxtCuentaInicial.Clear()
        TxtNombreCuentaInicial.Clear()
    End Sub
    Private Sub cmdNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNuevo.Click
        ' Only an empty string is rejected here; text of spaces goes on to the name check below.
        If TxtCuentaInicial.Text = "" Then
            MsgBox("Por favor agregue la Cuenta Contable " & titulo, vbInformation, "Cuenta Contable Incorrecta")
            Exit Sub
        End If


        ' A blank branch is sent to the insert as "TODAS".
        If Len(Trim(CmbSucursal.Text.Trim)) <= 0 Then
            CmbSucursal.Text = "TODAS"
        End If
        ' The insert runs only when the looked-up name holds no "No Existe" marker; otherwise the
        ' click does nothing and shows no message.
        If (Trim(TxtNombreCuentaInicial.Text) = "***Cuenta No Existe***" Or TxtNombreCuentaInicial.Text.Contains("No Existe")) = False Then

            ' Argument order is branch, report, concept, account, followed by three empty slots
            ' passed as Nothing.
            Dim campos() As String = {CmbSucursal.Text.Trim, TxtReporteID.Text, TxtIDconcepto.Text, TxtCuentaInicial.Text.Trim, Nothing, Nothing, Nothing}
            Dim ArregloCta(2) As String

            Dim Error_ = SP_InsertaCtasRepEdoCtb(campos)

            ' Success is read from the third element of the returned array, taken as a number
            ' equal to zero.
            If (Val(Error_(2)) = 0) Then
                MsgBox("La Cuenta Contable se ha dado de alta correctamente", vbInformation, "Agregar Cuenta Contable")
                Cursor = Cursors.Default
                Reset()
                RellenaGrid()
            Else
                MsgBox("La Cuenta Contable  no ha podido agregarse, verifique informacion e intente nuevamente ", vbInformation, "Agregar Cuenta Contable ")
            End If
        End If
    End Sub
    Private Sub FrmAbcCtasEdosFinancieros_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The branch combos are filled before RellenaGrid because EstableceSql reads
        ' CmbSucursalFiltro.Text.
        FormateaGrid()
        pubRellenarCboSucursales(CmbSucursal, False, Glb_TipoSucursales_Contabilidad)
        pubRellenarCboSucursales(CmbSucursalFiltro, True, Glb_TipoSucursales_Contabilidad)
        RellenaGrid()

        ' Action permissions are applied only for the INCLUYENTE profile, compared trimmed and
        ' upper-cased.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            EvaluarAcciones(Name, cmdNuevo, Nothing, Nothing, cmdEliminar)
        End If

        AddHandler CmbSucursal.KeyPress, AddressOf NoEscribir
        AddHandler CmbSucursalFiltro.KeyPress, AddressOf NoEscribir
    End Sub

    Private Sub FrmAbcCtasEdosFinancieros_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Resize errors are skipped; for example, with Height 600 and FrameAcciones 100, SSTab
        ' becomes 460.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
        Grid.Height = SSTab.Height - FrameConsultas.Height - 40
    End Sub
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        ' This only guards against an empty grid; the row to delete is the one holding the current
        ' cell.
        If Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation, "Celda Invalida")
            Exit Sub
        End If

        If MsgBox("Deseas eliminar la Cuenta Contable  ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Eliminar Cuenta contable ") = MsgBoxResult.Yes Then

            Cursor = Cursors.WaitCursor

            Cursor = Cursors.Default

            AccionUsuarios = 4

            ' The delete key combines branch and account from the selected row with the report and
            ' concept from the text boxes; the fifth slot is Nothing.
            Dim campos() As String = {Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColSucursal").Value.ToString, TxtReporteID.Text, TxtIDconcepto.Text, Grid.Rows(Grid.CurrentCell.RowIndex).Cells("Colid_ctactb").Value.ToString, Nothing}
            Dim ArregloCta(4) As String

            Dim Error_ = SP_EliminaCtasRepEdoCtb(campos)

            ' Unlike the insert, success for a delete is read from the first element.
            If (Val(Error_(0)) = 0) Then
                MsgBox("La Cuenta Contable se ah eliminado correctamente", vbInformation, "Eliminar Cuenta Contable ")
                Cursor = Cursors.Default
                Reset()
                RellenaGrid()
            Else
                MsgBox("La Cuenta Contable  no se ha podido eliminar, verifique informacion e intente nuevamente ", vbInformation, "Eliminar Cuenta Contable ")


            End If


        End If


    End Sub
    ''' <summary>
    ''' Returns the SELECT text and, as a side effect, adds one parameter to the caller's list for
    ''' each filter that has a value.
    ''' </summary>
    Private Function EstableceSql(ByVal Parametros As List(Of SqlParameter)) As String
        Dim Sql_ As String

        Sql_ = " "
        Sql_ = Sql_ & " SELECT R.Id_CuentaCtb,R.Id_ConceptoCtb,R.Id_ReporteCtb,R.Id_Sucurssal,Coalesce(N.usuario,'')usuario,Coalesce(R.Fum,'1900/01/01') Fum,"
        ' The account name comes from cuentasctb for the same company and account, or an empty
        ' string if there is no match.
        Sql_ = Sql_ & " Coalesce((Select nombre From cuentasctb c where c.id_empresa=R.id_empresa and C.id_cuentactb=R.id_cuentactb),'') Cuenta "
        Sql_ = Sql_ & " FROM eeff.ReportesCtasCtb R "
        Sql_ = Sql_ & " LEFT JOIN GOB_USUARIOS N ON N.usuario = R.Id_Usuario  "
        Sql_ = Sql_ & " WHERE R.Id_CuentaCtb <> '' "

        If TxtIDconcepto.Text <> "" Then
            Sql_ = Sql_ & " and R.Id_ConceptoCtb = @IdConcepto "
            Parametros.Add(New SqlParameter("@IdConcepto", TxtIDconcepto.Text))
        End If
        If TxtReporteID.Text <> "" Then
            Sql_ = Sql_ & " and R.Id_ReporteCtb = @IdReporte "
            Parametros.Add(New SqlParameter("@IdReporte", TxtReporteID.Text))
        End If

        ' "TODAS" disables the branch condition; any other text is compared trimmed.
        If CmbSucursalFiltro.Text <> "TODAS" Then
            Sql_ = Sql_ & " and R.Id_Sucursal = @IdSucursal "
            Parametros.Add(New SqlParameter("@IdSucursal", CmbSucursalFiltro.Text.Trim))
        End If

        If Len(Trim(TxtFiltro.Text)) > 0 Then
            Sql_ = Sql_ & " and R.Id_CuentaCtb like @Filtro "
            ' The filter is wrapped in % for a substring match, so "110" matches "1101-01".
            Parametros.Add(New SqlParameter("@Filtro", "%" & TxtFiltro.Text & "%"))
        End If
        Sql_ = Sql_ & " order by R.Id_CuentaCtb "
        EstableceSql = Sql_

    End Function
    Private Sub RellenaGrid()

        Dim Sql As String
        Dim rs As SqlDataReader
        Dim Cmd1 As SqlCommand
        Dim I As Integer
        Dim Parametros As New List(Of SqlParameter)

        ' Must run before the command is built, because it fills Parametros.
        Sql = EstableceSql(Parametros)

        Cmd1 = New SqlCommand(Sql, Glb_cnnServer)
        Cmd1.Parameters.AddRange(Parametros.ToArray())
        rs = Cmd1.ExecuteReader
        Try
        Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        If rs.HasRows Then
            While rs.Read
                ' Values are trimmed and added in the grid's column order.
                Grid.Rows.Add(Trim(rs.Item("Id_CuentaCtb")), Trim(rs.Item("Cuenta")), Trim(rs.Item("Id_ConceptoCtb")), Trim(rs.Item("Id_ReporteCtb")), Trim(rs.Item("Id_Sucurssal")), Trim(rs.Item("Fum")), Trim(rs.Item("usuario")))
                I = I + 1
            End While
        End If

        ' The title shows how many rows were read into the grid.
        Me.Text = My.Application.Info.ProductName + " ( " + CStr(I) + " Usuarios Encontrados)"

        Cursor = Cursors.Default
        Finally
        ' Closing the reader in Finally frees the shared connection for its next command even if
        ' filling the grid fails.
        rs.Close()


        rs = Nothing
        End Try
    End Sub
    Private Sub CmdSalir_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseEnter
        ' Flag kept true while the pointer is over the exit button and reset when it leaves.
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub
    Private Sub CmdSalir_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub
    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Reset()
        Me.Close()
    End Sub
    Private Sub CmdActualizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdActualizar.Click
        RellenaGrid()
    End Sub
    Private Sub TxtCuentaInicial_LostFocus(sender As Object, e As EventArgs) Handles TxtCuentaInicial.LostFocus
        If Trim(TxtCuentaInicial.Text) <> "" Then
            ' The name is looked up by the company selected in the main window; a not-found result
            ' blocks the next add.
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(MdiPrincipal.CboEmpresas.Text), Trim(TxtCuentaInicial.Text))
        End If
    End Sub

    Private Sub BtnBuscaCuenta1_Click(sender As Object, e As EventArgs) Handles BtnBuscaCuenta1.Click
        ' Any error from the dialog or lookup is ignored.
        On Error Resume Next
        ' Cleared first so that an empty value after the dialog means no account was picked.
        NumCuentaContable = ""

        FrmSelCuentaContable.ShowDialog()

        If Trim(NumCuentaContable) <> "" Then

            TxtCuentaInicial.Text = NumCuentaContable
            ' This path looks the name up by Glb_Id_Empresa, not by the main window's company
            ' combo.
            TxtNombreCuentaInicial.Text = TraeNomCuentaCtb(Trim(Glb_Id_Empresa), Trim(TxtCuentaInicial.Text))

        End If
    End Sub
End Class
