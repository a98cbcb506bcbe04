' Shows a grid of a company's ledger accounts and rewrites each stored level that differs from the
' level computed from the account code. RellenaGrid builds its query with EstableceSql, reads
' accounts through the shared Glb_cnnServer connection, and marks each row "OK" or "DIFIERE".
' BtnReorganizarCuentas_Click reads the "DIFIERE" rows back out of the grid and updates each one
' through ActualizaNivelCuenta in its own transaction. It then reloads the grid so the new levels
' are checked again. The grid is therefore the only link between the check and the update, and a
' refresh must come before an update.
Imports System.Data.SqlClient

Public Class frmCtbReorganizarNiveles
    Dim Id_Empresa As String
    Dim Id_Sucursal As String
    Dim Id_Cuenta As String
    Dim I As Long
    ''' <summary>
    ''' Result of the current row in RellenaGrid, either "OK" or "DIFIERE".
    ''' </summary>
    Dim Afectable As String
    Dim Afectable1 As Boolean
    Dim Afectable2 As Boolean
    ''' <summary>
    ''' Level computed from the account code for the row being read.
    ''' </summary>
    Dim NivelCuenta As Integer
    ''' <summary>
    ''' Number of accounts whose stored level differs from the computed one; it is shown in the form
    ''' caption.
    ''' </summary>
    Dim Cuentas As Long

    Private Sub FormateaGrid()

        ' Any failure, such as a missing column name, ends formatting with a message box instead
        ' of an exception.
        On Error GoTo L0
        Grid.Columns("ColEmpresa").DefaultCellStyle.BackColor = Color.LightGoldenrodYellow
        Grid.Columns("ColNivel").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColResultado").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColNivelNew").DefaultCellStyle.BackColor = Color.Yellow
        Grid.Columns("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColNivelNew").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColResultado").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error al Dar Formato al Grid")

    End Sub

    ''' <summary>
    ''' The grid is only formatted here; it stays empty until cmdRefrescar is clicked.
    ''' </summary>
    Private Sub frmCtbrReorganizarNiveles_Load(sender As Object, e As EventArgs) Handles Me.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
    End Sub

    Private Function EstableceSql() As String
        Dim Sql As String

        Sql = ""
        Sql = Sql + " Select        "
        Sql = Sql + " id_empresa,   "
        Sql = Sql + " id_sucursal,  "
        Sql = Sql + " id_cuentactb, "
        Sql = Sql + " nombre,       "
        Sql = Sql + " nivel         "
        Sql = Sql + " From Cuentasctb       "
        Sql = Sql + " Where id_Empresa <> ''"
        Sql = Sql + " And Id_empresa = @Id_Empresa "
        ' The @Id_Mayor clause is added only when TxtMayor is not blank, so RellenaGrid must add
        ' that parameter under the same test. Rows are ordered by company, branch and account.
        If Len(Trim(TxtMayor.Text)) > 0 Then
            Sql = Sql + " And id_mayor =  @Id_Mayor "
        End If
        Sql = Sql + " Order By id_empresa,  "
        Sql = Sql + " id_sucursal,          "
        Sql = Sql + " id_cuentactb          "
        EstableceSql = Sql

    End Function

    Public Sub RellenaGrid()

        On Error GoTo L0
        Dim dr As SqlDataReader
        Dim cmd As SqlCommand
        Dim Sql As String
        Dim NomCta As String
        Dim Contador As String
        Dim J As Object

        Sql = EstableceSql()
        Me.Cursor = Cursors.WaitCursor
        Cuentas = 0
        Contador = 0
        Grid.Rows.Clear()
        Barra.Value = 0
        ' The timeout is 600 seconds, because CommandTimeout is measured in seconds.
        Dim MiTiempoEspera As Integer = 60 * 10
        cmd = New SqlCommand(Sql, Glb_cnnServer)
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(MdiPrincipal.CboEmpresas.Text))
        If Len(Trim(TxtMayor.Text)) > 0 Then
            cmd.Parameters.AddWithValue("@Id_Mayor", Trim(TxtMayor.Text))
        End If
        cmd.CommandTimeout = MiTiempoEspera
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            Do While dr.Read()
                ' The computed level is the value CuentaNiveles returns for the account code with
                ' "." as separator. It is compared with the stored Nivel column.
                NivelCuenta = CuentaNiveles(dr("id_cuentactb"), ".")
                If NivelCuenta <> dr("Nivel") Then
                    Afectable = "DIFIERE"
                    Cuentas = Cuentas + 1
                Else
                    Afectable = "OK"
                End If
                NomCta = ""
                ' Indents the name by two spaces per level above 1. For example, level 3 runs J
                ' from 2 to 3 and adds four spaces.
                If dr("nivel") > 1 Then
                    For J = 2 To dr("nivel") Step 1
                        NomCta = NomCta & "  "
                    Next J
                End If
                NomCta = NomCta & Trim(dr("nombre") & "")
                ' With ChkDifiere checked, only mismatched rows are added, so the count in the
                ' caption still covers every account read.
                If ChkDifiere.Checked = True Then
                    If Afectable = "DIFIERE" Then
                        ' Values are added by position, so the grid's column order must be
                        ' company, account, name, stored level, computed level and result.
                        ' BtnReorganizarCuentas_Click reads these cells back by name.
                        Grid.Rows.Add(dr("id_empresa"),
                                      dr("id_cuentactb"),
                                      NomCta,
                                      dr("Nivel"),
                                      Trim(CStr(NivelCuenta)),
                                      Afectable)
                        If Afectable <> "OK" Then
                            Grid.Rows(Grid.Rows.Count - 1).Cells("ColNivel").Style.BackColor = Color.LightPink
                            Grid.Rows(Grid.Rows.Count - 1).Cells("ColNivelNew").Style.BackColor = Color.LightPink
                        End If
                    End If
                Else
                    Grid.Rows.Add(dr("id_empresa"),
                                      dr("id_cuentactb"),
                                      NomCta,
                                      dr("Nivel"),
                                      Trim(CStr(NivelCuenta)),
                                      Afectable)
                    If Afectable <> "OK" Then
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColNivel").Style.BackColor = Color.LightPink
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColNivelNew").Style.BackColor = Color.LightPink
                    End If
                End If
                Contador = Contador + 1
                ' The maximum grows together with the count, so Value never goes past Maximum
                ' while the total is still unknown.
                Barra.Maximum = Contador
                Barra.Value = Barra.Value + 1
            Loop
        End If
        Barra.Value = Barra.Maximum
        dr.Close()
        dr = Nothing
        Me.Cursor = Cursors.Default
        Me.Text = "Reorganización de Niveles (De " & Contador & " Cuentas, " & Cuentas & " difieren)"
        Exit Sub
L0:
        Barra.Value = Barra.Maximum
        ' The reader is closed here so it does not stay open on the shared connection.
        If Not dr Is Nothing Then dr.Close()
        dr = Nothing
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, vbOKOnly, "Error (Error al Cargar Grid)")

    End Sub

    ''' <summary>
    ''' Returns the number of rows updated. The update runs inside the caller's transaction, and the
    ''' caller commits or rolls it back based on this count. It changes every row that matches the
    ''' company and account, whatever the branch.
    ''' </summary>
    Private Function ActualizaNivelCuenta(ByVal Id_empresa As String, ByVal Id_Cuenta As String, ByVal Nivel As String, ByVal Transa As SqlTransaction) As Integer
        Dim Sql As String
        Dim RegistrosAfectados As Integer

        Sql = ""
        Sql = Sql + " Update CuentasCtb     "
        Sql = Sql + " Set Nivel         = @Nivel "
        Sql = Sql + " Where id_empresa  = @Id_Empresa"
        Sql = Sql + " And id_cuentactb  = @Id_Cuenta"
        Dim cmd As New SqlCommand(Sql, Glb_cnnServer, Transa)
        cmd.Parameters.AddWithValue("@Nivel", Trim(Nivel))
        cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_empresa))
        cmd.Parameters.AddWithValue("@Id_Cuenta", Trim(Id_Cuenta))
        RegistrosAfectados = cmd.ExecuteNonQuery()
        Return RegistrosAfectados
    End Function

    Private Sub frmCtbrReorganizarNiveles_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors during resizing are ignored, so resizing never shows a message.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(sender As Object, e As EventArgs) Handles BtnExporta_a_Excel.Click
        Dim R As MsgBoxResult
        R = MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", vbYesNo + vbQuestion, "Exportar a Excel")
        If R = vbYes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub BtnReorganizarCuentas_Click(sender As Object, e As EventArgs) Handles BtnReorganizarCuentas.Click
        Dim Id_Empresa As String
        Dim R As MsgBoxResult
        Dim I As Integer
        Dim Contador As Integer

        R = MsgBox("Deseas Actualizar la Informacion de los Niveles de Cuentas", MsgBoxStyle.YesNo + vbQuestion, "Confirmar Organizacion de Niveles")
        If R = vbNo Then
            Exit Sub
        End If

        Dim Nivel As String
        Dim Transa As SqlTransaction

        Me.Cursor = Cursors.WaitCursor
        ' Only rows marked "DIFIERE" are updated, and the level written is the one computed when
        ' the grid was filled.
        For I = 0 To Grid.Rows.Count - 1
            If Trim(Trim(Grid.Rows(I).Cells("ColResultado").Value)) = "DIFIERE" Then
                Id_Cuenta = Trim(Grid.Rows(I).Cells("ColCuentaCtb").Value)
                Nivel = Trim(Grid.Rows(I).Cells("ColNivelNew").Value)
                Id_Empresa = Trim(Grid.Rows(I).Cells("ColEmpresa").Value)
                ' Each account gets its own transaction, so updates committed before a failure
                ' stay in place.
                Transa = Glb_cnnServer.BeginTransaction
                Dim Afectados As Integer
                Try
                    Afectados = ActualizaNivelCuenta(Id_Empresa, Id_Cuenta, Nivel, Transa)
                Catch
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    Throw
                End Try
                ' No matching row means nothing was updated. The transaction is rolled back and
                ' the loop stops without reloading the grid.
                If Afectados <= 0 Then
                    Transa.Rollback()
                    Me.Cursor = Cursors.Default
                    MsgBox("Ocurrio un Error al Actualizar Afectabilidad en la Cuenta '" & Id_Cuenta & "'.", vbCritical, "Error (Roll Back en Cuenta Efectuado)")
                    Exit Sub
                Else
                    Transa.Commit()
                    Grid.Columns("ColResultado").DefaultCellStyle.BackColor = Color.Yellow
                    Grid.Columns("ColNivelNew").DefaultCellStyle.BackColor = Color.Yellow
                    ' Marking the row "OK" means a second click in the same pass will not update
                    ' it again.
                    Grid.Rows(I).Cells("ColResultado").Value = "OK"
                    Contador = Contador + 1
                End If
            End If
        Next I
        Me.Cursor = Cursors.Default
        MsgBox("Proceso Terminado. Se actualizaron : " & Contador & " Cuentas Contables", MsgBoxStyle.Information, "Reorganizar Niveles de Cuenta")
        ' Reloading runs the level check again against the database, so updated accounts now show
        ' "OK" and the caption count falls.
        Call RellenaGrid()

    End Sub
End Class
