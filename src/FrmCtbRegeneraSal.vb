''' <summary>
''' Counts the Polizas rows in a period range of one fiscal year, for one company or for all, and
''' sizes a progress bar to that count. It then runs SP_Reproceso_ra_SALDOSCTB on the chosen range.
''' NumPolizas both returns the count and enables or disables Cmd_Aceptar, so leaving the end-period
''' box or pressing Aceptar refreshes that state first.
''' </summary>
Public Class FrmCtbRegeneraSal

    Private Boton_Cancelar As Boolean
    Private Id_Empresa As String
    Private Id_Sucursal As String
    Private Id_Cuenta As String
    Private Poliza As String
    Private Transa As SqlClient.SqlTransaction

    ''' <summary>
    ''' Recounts whenever the end period loses focus, so the count and the Aceptar state follow the
    ''' range just typed.
    ''' </summary>
    Private Sub Txt_PerFin_LostFocus() Handles Txt_PerFin.LostFocus
        Txt_Polizas.Text = NumPolizas()
    End Sub

    Private Function NumPolizas() As Long
        ' On any error the function shows the message and returns 0, the default Long.
        On Error GoTo ErrFun
        Dim Rs_Poliza As SqlClient.SqlCommand
        Dim NumPoliza As Long
        Dim SQLConsult As String

        NumPoliza = 0

        SQLConsult = " Select CoalEsce ( Count(*),0)   "
        SQLConsult = SQLConsult & " From Polizas              "
        SQLConsult = SQLConsult & " Where periodo >=  @PeriodoIni "
        SQLConsult = SQLConsult & " And Periodo   <=  @PeriodoFin "
        ' The "TODAS" entry adds no company filter, so rows of every company are counted.
        If Trim(Cbo_Empresas.Text) <> "TODAS" Then SQLConsult = SQLConsult & " And id_empresa = @Id_Empresa "
        Rs_Poliza = New SqlClient.SqlCommand(SQLConsult, Conexiones.Glb_cnnServer())
        ' Periods are compared as year plus two-digit month text: year 2023 with start "3" gives
        ' "202303".
        Rs_Poliza.Parameters.AddWithValue("@PeriodoIni", Trim(Txt_Ejercicio.Text) & Format(Val(Txt_PerIni.Text), "00"))
        Rs_Poliza.Parameters.AddWithValue("@PeriodoFin", Trim(Txt_Ejercicio.Text) & Format(Val(Txt_PerFin.Text), "00"))
        If Trim(Cbo_Empresas.Text) <> "TODAS" Then Rs_Poliza.Parameters.AddWithValue("@Id_Empresa", Trim(Cbo_Empresas.Text))

        NumPoliza = Rs_Poliza.ExecuteScalar()
        ' An empty range hides the bar and disables Aceptar, so the reprocess cannot start.
        If NumPoliza = 0 Then
            PBar1.Visible = False
            Cmd_Aceptar.Enabled = False
            Return NumPoliza
        End If
        PBar1.Minimum = 0
        PBar1.Value = 0
        PBar1.Maximum = NumPoliza
        PBar1.Visible = True
        Cmd_Aceptar.Enabled = True
        Cmd_Aceptar.Focus()

        Return NumPoliza
ErrFun:
        NumPoliza = 0
        Me.Cursor = Cursors.Default()
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error al Traer Numero de Polizas a Regenerar")
        Exit Function
    End Function

    Private Sub CmdSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    Private Sub FrmCtbRegeneraSal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Cont As Integer

        Txt_PerIni.Text = "01"
        Txt_PerFin.Text = "12"

        pubRellenarCboEmpresas(Cbo_Empresas, True)

        ' Offers the current year and the ten before it.
        For Cont = 0 To 10
            Txt_Ejercicio.Items.Add(Year(Date.Today) - Cont)
        Next Cont
        Txt_Ejercicio.Text = Year(Date.Today)
    End Sub

    Private Sub Cmd_Aceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Aceptar.Click
        Dim Resultado As Boolean
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Txt_Polizas.Text = NumPolizas()
        Lbl_Polizas.Text = Txt_Polizas.Text

        PBar1.Value = 0
        ' Maximum already equals the count from NumPolizas, so half the count stays within range.
        PBar1.Value = Txt_Polizas.Text / 2
        PBar1.Maximum = Txt_Polizas.Text
        ' Se cierra la conexion al servidor antes de ejecutar el reproceso
        Glb_cnnServer.Dispose()
        ' For "TODAS", the company selected in the main window is passed instead.
        Resultado = SP_Reproceso_ra_SALDOSCTB(If(Trim(Cbo_Empresas.Text) = "TODAS", MdiPrincipal.CboEmpresas.Text, Trim(Cbo_Empresas.Text)), Txt_Ejercicio.Text, CInt(Txt_PerIni.Text), CInt(Txt_PerFin.Text))
        If Resultado = True Then
            PBar1.Value = Txt_Polizas.Text
            MsgBox("Proceso Terminado", MsgBoxStyle.Information, "Regenera Saldos Contables")
            Cmd_Aceptar.Enabled = False
            Cbo_Empresas.Focus()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Else
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End If

    End Sub
End Class
