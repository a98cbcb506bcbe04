' Searches the CuentasCtbSAT table for accounts whose code or name contains the filter text,
' optionally capped at a maximum level, and lists the matches in a grid. The chosen account code
' goes back to the caller through NumCuentaContableSAT, a variable declared outside this form.
' Entering or clicking a row stores its code there. Accepting, double-clicking or pressing Enter
' closes the form and keeps the code, while cancelling clears it. A search runs on load only if
' the filter already holds text, and again whenever the filter box loses focus with text in it.
Imports System.Data.SqlClient
Public Class FrmSelCuentaContableSAT

    Private Sub frmSelCuentaContableSAT_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing empties the filter and rows, so any text present at the next load must have been
        ' placed there by the caller before showing the form.
        txtFiltro.Text = ""
        Grid.Rows.Clear()
    End Sub

    Private Sub frmSelCuentaContableSAT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(cmdRefrescar)
        FormateaGrid()
        txtFiltro.Focus()
        If Trim(txtFiltro.Text) <> "" Then
            RellenaGrid()
            Grid.Focus()
        End If
    End Sub

    Private Sub frmSelCuentaContableSAT_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        On Error Resume Next
        ' Errors are ignored so that shrinking the form below the options frame plus the 40-pixel
        ' margin never interrupts resizing.
        Grid.Height = Me.Height - FrameOpciones.Height - 40
    End Sub

    Private Sub FormateaGrid()
        Grid.Columns("ColNivel").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)
    End Sub

    Private Sub RellenaGrid()

        ' Declaracion de variables
        Dim NumReg As Integer
        Dim Cta As String
        Dim NomCta As String
        Dim Nivel As String

        Dim Total As Integer

        Dim Consulta As String
        Dim cmd As SqlCommand
        Dim dr As SqlDataReader

        On Error GoTo ErrorRellenaGrid

        Consulta = ""
        Consulta = Consulta + " Select Cuenta,    "
        Consulta = Consulta + " Nombre,   "
        Consulta = Consulta + " Nivel     "
        Consulta = Consulta + " From CuentasCtbSAT"
        ' One @Filtro value feeds both LIKE tests, and the parentheses group the OR so that any
        ' level condition applies to both.
        Consulta = Consulta + " Where ( Nombre Like @Filtro "
        Consulta = Consulta + " Or Cuenta Like @Filtro)     "

        If Trim(CboNivelConsulta.Text) <> "" Then
            ' With "3" chosen, rows with Nivel 1, 2 or 3 pass.
            Consulta = Consulta + " And Nivel     <= @Nivel "
        End If

        Consulta = Consulta + " Order By Cuenta, Nombre Asc   "

        Grid.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()

        Barra.Maximum = Total
        Barra.Value = 0

        cmd = New SqlClient.SqlCommand(Consulta, Conexiones.Glb_cnnServer)
        ' The filter is wrapped in % on both sides, so "ban" matches any code or name containing
        ' it. A blank filter becomes "%%" and matches every row.
        cmd.Parameters.AddWithValue("@Filtro", "%" & Trim(txtFiltro.Text) & "%")
        If Trim(CboNivelConsulta.Text) <> "" Then
            cmd.Parameters.AddWithValue("@Nivel", Trim(CboNivelConsulta.Text))
        End If
        dr = cmd.ExecuteReader

        If dr.HasRows Then
            While dr.Read
                Cta = Trim(dr.Item("Cuenta"))
                NomCta = Trim(dr.Item("Nombre"))
                Nivel = Trim(dr.Item("Nivel"))

                Grid.Rows.Add(Cta, NomCta, Nivel)

                NumReg = NumReg + 1
                ' The maximum stays one above the count so Value never exceeds it. After 5 rows,
                ' Maximum is 6 and Value is 5.
                Barra.Maximum = NumReg + 1
                Barra.Value = NumReg
                Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen
            End While
        End If

        Me.Cursor = Cursors.Default
        Barra.Value = Barra.Maximum
        Me.Text = My.Application.Info.ProductName & " (" & NumReg & ") Cuentas Contables Encontradas"
        dr.Close()
        dr = Nothing
        Grid.Focus()
        Exit Sub

' The reader is closed here as well, because an open reader can block later commands on the shared
' connection unless it allows multiple active result sets.
ErrorRellenaGrid:
        Me.Cursor = Cursors.Default
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, vbOKOnly, "Error ( RellenaGrid )")

    End Sub
    Private Sub cmdRefrescar_Click(sender As Object, e As EventArgs) Handles cmdRefrescar.Click
        RellenaGrid()
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick
        If Grid.Rows.Count >= 1 Then
            ' Appending "" turns a Nothing cell value into an empty string before Trim.
            NumCuentaContableSAT = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCuenta").Value & "")
            Me.Text = Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColCuenta").Value & "") + " - " + Trim(Grid.Rows(Grid.CurrentCell.RowIndex).Cells("ColNombreCuenta").Value & "")
        Else
            NumCuentaContableSAT = ""
        End If
    End Sub

    Private Sub cmdAceptar_Click(sender As Object, e As EventArgs) Handles cmdAceptar.Click
        If Grid.Rows.Count < 1 Then
            NumCuentaContableSAT = ""
        End If
        ' Len of Nothing is 0, so this turns an unset value into "".
        If Len(NumCuentaContableSAT) = 0 Then
            NumCuentaContableSAT = ""
        End If
        Me.Close()
    End Sub

    Private Sub Grid_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentDoubleClick
        cmdAceptar_Click(sender, e)
    End Sub

    Private Sub Grid_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellEnter
        ' Reusing the click logic lets arrow-key moves update the selection too.
        Grid_CellContentClick(sender, e)
    End Sub

    Private Sub Grid_KeyDown(sender As Object, e As KeyEventArgs) Handles Grid.KeyDown
        ' Enter accepts the row last stored by CellEnter.
        If e.KeyCode = Keys.Enter And Grid.Focused Then
            cmdAceptar_Click(sender, e)
        End If
    End Sub

    Private Sub cmdCancelar_Click(sender As Object, e As EventArgs) Handles cmdCancelar.Click
        ' Cancelling clears the selection, so the caller receives "".
        NumCuentaContableSAT = ""
        Reset()
        Me.Close()
    End Sub

    Private Sub txtFiltro_LostFocus(sender As Object, e As EventArgs) Handles txtFiltro.LostFocus
        ' An empty filter does not trigger a search here, but Refrescar can still list every
        ' account.
        If Trim(txtFiltro.Text) <> "" Then
            RellenaGrid()
        End If
    End Sub

End Class
