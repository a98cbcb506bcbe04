' Compares, for each accounting account of the current company, the stored "Afectable" flag with
' the Boolean that pub_CtbAfectable returns, and can write that result back to the table.
' RellenaGrid runs the query built by EstableceSql and fills the grid, marking mismatches as
' DIFIERE. BtnReorganizarCuentas_Click then walks the grid and, for each DIFIERE row, calls
' ActualizaAfectacionCuenta inside its own transaction before reloading the grid. The reorganize
' step only sees the rows that RellenaGrid last loaded, so a refresh must come first.
Imports System.Data.SqlClient

Public Class frmCtbReorgAfect
    Dim Id_Empresa As String
    Dim Id_Sucursal As String
    Dim Id_Cuenta As String
    Dim I As Long
    Dim Afectable As String
    Dim Afectable1, Afectable2 As Boolean
    Dim Cuentas As Long

    Private Sub FormateaGrid()
        Grid.Columns("ColEmpresa").DefaultCellStyle.BackColor() = Color.LightGoldenrodYellow
        Grid.Columns("ColNivel").DefaultCellStyle.BackColor() = Color.Yellow
        Grid.Columns("ColCuentaCtb").DefaultCellStyle.BackColor() = Color.Yellow
        Grid.Columns("ColNombreCuentaCtb").DefaultCellStyle.BackColor() = Color.Yellow
        Grid.Columns("ColAfectable").DefaultCellStyle.BackColor() = Color.Yellow
        Grid.Columns("ColResultado").DefaultCellStyle.BackColor() = Color.Yellow
        Grid.Columns("ColActual").DefaultCellStyle.BackColor() = Color.Yellow

        Grid.Columns("ColNivel").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColAfectable").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColActual").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColResultado").DefaultCellStyle.Alignment() = DataGridViewContentAlignment.MiddleCenter

        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub frmCtbrReorgAfect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
    End Sub

    ''' <summary>
    ''' Always filters by the company parameter, and appends the ledger filter only when TxtMayor
    ''' has non-blank text. The ordering keeps parent and child accounts next to each other, which
    ''' the name indentation in RellenaGrid relies on.
    ''' </summary>
    Private Function EstableceSql() As String
        Dim Sqlstr As String = ""

        Sqlstr &= " Select                "
        Sqlstr &= " id_empresa,           "
        Sqlstr &= " id_sucursal,          "
        Sqlstr &= " id_cuentactb,         "
        Sqlstr &= " nombre,               "
        Sqlstr &= " nivel,                "
        Sqlstr &= " Afectable             "
        Sqlstr &= " From Cuentasctb       "
        Sqlstr &= " Where id_Empresa <> ''"
        Sqlstr &= " And Id_empresa = @Id_Empresa "

        If Len(Trim(TxtMayor.Text)) > 0 Then
            Sqlstr &= " And id_mayor =  @Id_Mayor "
        End If

        Sqlstr &= " Order By id_empresa, id_sucursal, id_cuentactb"

        Return Sqlstr

    End Function
    ''' <summary>
    ''' Rebuilds the grid from scratch and counts every row read in Factor and each mismatch in
    ''' Cuentas; both counts go into the form caption. Any error jumps to L0, which closes the
    ''' reader, restores the cursor and shows the message.
    ''' </summary>
    Public Sub RellenaGrid()
        Dim K
        On Error GoTo L0

        Dim Sp1 As String
        Dim Sqlstr As String = EstableceSql()
        Dim Rdr As SqlDataReader
        Dim Factor As String
        Me.Cursor = Cursors.WaitCursor
        Cuentas = 0
        Factor = CStr(0)
        Grid.Rows.Clear()
        Barra.Value = 0

        Dim Cmd As New SqlCommand(Sqlstr, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        ' Added even when EstableceSql left out the ledger filter; the SQL text only refers to it
        ' when that filter was appended.
        Cmd.Parameters.AddWithValue("@Id_Mayor", Trim(TxtMayor.Text))
        Rdr = Cmd.ExecuteReader
        If Rdr.HasRows Then
            While Rdr.Read
                ' This Boolean is the value the stored flag is checked against, and it is shown as
                ' SI/NO in the ColActual column.
                Afectable1 = pub_CtbAfectable(Trim(Glb_Id_Empresa), Rdr("id_cuentactb"))

                ' Only the exact text "SI" counts as true; any other stored value is treated as
                ' not affectable.
                If Rdr("afectable") = "SI" Then
                    Afectable2 = True
                Else
                    Afectable2 = False
                End If

                If Afectable1 <> Afectable2 Then
                    Afectable = "DIFIERE"
                    Cuentas += 1
                Else
                    Afectable = "OK"
                End If

                ' Indents two spaces per level above 1, so a level-3 account name gets four
                ' leading spaces.
                Sp1 = ""
                If Rdr("nivel") > 1 Then
                    For K = 2 To Rdr("nivel")
                        Sp1 = Sp1 & "  "
                    Next
                End If

                Sp1 = Sp1 & Trim(Rdr("nombre") & "")
                ' With ChkDifiere checked, rows that match are skipped and are not shown, but they
                ' are still counted in Factor.
                If ChkDifiere.Checked Then
                    If Afectable = "DIFIERE" Then
                        ' Rows.Add fills cells by position, so the order of these values has to
                        ' follow the grid's column order, ending with the stored flag, the
                        ' computed SI/NO and the result.
                        Grid.Rows.Add(Rdr("id_empresa"), Rdr("id_cuentactb"), Sp1, Rdr("Nivel"), Rdr("afectable"), IIf(Afectable1, "SI", "NO"), Afectable)
                        If Afectable <> "OK" Then
                            Grid.Rows(Grid.Rows.Count - 1).Cells("ColAfectable").Style.BackColor = Color.LightPink
                            Grid.Rows(Grid.Rows.Count - 1).Cells("ColActual").Style.BackColor = Color.LightPink
                        End If
                    End If
                Else
                    Grid.Rows.Add(Rdr("id_empresa"), Rdr("id_cuentactb"), Sp1, Rdr("Nivel"), Rdr("afectable"), IIf(Afectable1, "SI", "NO"), Afectable)
                    If Afectable <> "OK" Then
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColAfectable").Style.BackColor = Color.LightPink
                        Grid.Rows(Grid.Rows.Count - 1).Cells("ColActual").Style.BackColor = Color.LightPink
                    End If
                End If

                ' Factor is kept as a string and converted on each step. Raising Maximum together
                ' with Value keeps the progress bar from going past its range however many rows
                ' come back.
                Factor = CDbl(Factor) + 1

                Barra.Maximum = CInt(Factor)
                Barra.Value = Barra.Value + 1
            End While
        End If

        Barra.Value = Barra.Maximum

        Rdr.Close()
        Rdr = Nothing
        Cmd = Nothing

        Me.Cursor = Cursors.Default

        ' For example, 10 accounts read with 3 mismatches gives "(De 10 Cuentas, 3 difieren)".
        Me.Text = "Reorganización de Afectabilidad (De " & Factor & " Cuentas, " & CStr(Cuentas) & " difieren)"
        Exit Sub
L0:
        Barra.Value = Barra.Maximum
        If Rdr IsNot Nothing AndAlso Not Rdr.IsClosed Then Rdr.Close()
        Rdr = Nothing
        Cmd = Nothing
        Me.Cursor = Cursors.Default

        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Cargar Grid)")
    End Sub

    ''' <summary>
    ''' Returns the number of rows affected so that the caller can treat 0 as a failure and roll
    ''' back. It runs on the caller's transaction, which has to belong to Glb_cnnServer.
    ''' </summary>
    Private Function ActualizaAfectacionCuenta(ByVal Id_empresa As String, ByVal Id_Cuenta As String, ByVal Afectable As String, ByVal Transa As SqlClient.SqlTransaction) As Integer
        Dim SqlStr As String = ""
        Dim Rf As Integer

        SqlStr &= " Update CuentasCtb     "
        SqlStr &= " Set Afectable     = @Afectable "
        SqlStr &= " Where id_empresa  = @Id_Empresa"
        SqlStr &= " And id_cuentactb  = @Id_Cuenta"

        Dim Cmd As New SqlCommand(SqlStr, Glb_cnnServer(), Transa)
        Cmd.Parameters.AddWithValue("@Afectable", Trim(Afectable))
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Id_empresa))
        Cmd.Parameters.AddWithValue("@Id_Cuenta", Trim(Id_Cuenta))
        Rf = Cmd.ExecuteNonQuery()
        Return Rf
    End Function

    Private Sub frmCtbrReorgAfect_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors raised while resizing are ignored, so a failed height change does not interrupt
        ' the form.
        On Error Resume Next
        SSTab.Height = Me.Height - FrameAcciones.Height - 40
    End Sub

    Private Sub cmdRefrescar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub BtnExporta_a_Excel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExporta_a_Excel.Click
        If MsgBox("Deseas exportar la informacion mostrada en el Grid a Microsoft Excel", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Exportar a Excel") = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Call Exporta_a_Excel(Grid)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Each DIFIERE row gets its own transaction, so rows committed before a failed update stay
    ''' written. The first failure rolls back only that row and stops the loop.
    ''' </summary>
    Private Sub BtnReorganizarCuentas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReorganizarCuentas.Click
        Dim Transa As SqlClient.SqlTransaction
        Dim I As Integer
        Dim Id_empresa As String
        Dim Afectable_Ctb As String
        Dim Rf As Integer
        Dim Factor As Integer

        On Error GoTo errProceso

        If MsgBox("Deseas Actualizar la Informacion de las Afectaciones de Cuentas", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Confirmar Orgaznizacion de Afectabilidad") = MsgBoxResult.No Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        With Grid
            For I = 0 To Grid.Rows.Count - 1
                If Trim(Trim(Grid.Rows(I).Cells("ColResultado").Value)) = "DIFIERE" Then
                    ' Id_Cuenta is assigned to the form-level field, not to a local variable, so
                    ' it keeps the last account that was processed.
                    Id_Cuenta = Trim(Grid.Rows(I).Cells("ColCuentaCtb").Value)
                    ' The computed SI/NO value from ColActual becomes the new stored flag.
                    Afectable_Ctb = Trim(Grid.Rows(I).Cells("ColActual").Value)
                    Id_empresa = Trim(Grid.Rows(I).Cells("ColEmpresa").Value)

                    Glb_cnnServer.Dispose()
                    Transa = Glb_cnnServer.BeginTransaction()

                    Rf = ActualizaAfectacionCuenta(Id_empresa, Id_Cuenta, Afectable_Ctb, Transa)
                    ' Zero rows affected means no account matched the company and account keys.
                    If Rf <= 0 Then
                        Transa.Rollback()
                        Me.Cursor = Cursors.Default
                        MsgBox("Ocurrio un Error al Actualizar Afectabilidad en la Cuenta '" & Id_Cuenta & "'.", MsgBoxStyle.Critical, "Error (Roll Back en Cuenta Efectuado)")
                        Exit Sub
                    Else
                        Transa.Commit()

                        Grid.Columns("ColAfectable").DefaultCellStyle.BackColor() = Color.Yellow
                        Grid.Columns("ColResultado").DefaultCellStyle.BackColor() = Color.Yellow
                        Grid.Columns("ColActual").DefaultCellStyle.BackColor() = Color.Yellow

                        ' The row is marked OK so that it is not processed twice, and Factor
                        ' counts the successful commits shown in the final message.
                        Grid.Rows(I).Cells("ColResultado").Value = "OK"
                        Factor += 1
                    End If
                End If
            Next
        End With

        Me.Cursor = Cursors.Default

        MsgBox("Proceso Terminado. Se actualizaron : " & CStr(Factor) & " Cuentas Contables", MsgBoxStyle.Information, "Reorganiza Afectabilidad Contable")

        ' Reloads from the database so that the grid and the caption counts reflect the updated
        ' flags.
        RellenaGrid()
        Exit Sub
errProceso:
        ' The Connection of a transaction becomes Nothing after a commit or rollback, so this
        ' check only rolls back a transaction that is still open.
        If Transa IsNot Nothing AndAlso Transa.Connection IsNot Nothing Then Transa.Rollback()
        If Transa IsNot Nothing Then Transa.Dispose()
        Me.Cursor = Cursors.Default
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Actualizar Afectaciones)")
    End Sub
End Class
