' Hosts the main borderless MDI window: it skins and paints the shell, builds the side-menu
' buttons from the profile's access table, switches the active company and opens child forms from
' those buttons. Load runs setup in a fixed order: it hides the form, starts the intro modal,
' loads colors and datasets, applies the skin, builds and hides the menus, fills the company
' combo, forces one company selection and then shows the form. Runtime menu buttons carry a form
' name in Name and a caption in Text. Click_btn_menus passes that name on to open a form, and
' MdiChildActivate matches the active child's Name back to a button to set the title label.
' Submenu panels are toggled through showSubMenu and hideSubMenu, which share sSubMenuActual and
' iCboSH, and every company change closes all open child forms.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Runtime.InteropServices
Imports Guifreaks.NavigationBar
Imports Guifreaks.NavigationBar.NaviBand
Public Class MdiPrincipal

    ''' <summary>
    ''' Win32 index passed to GetWindowLong/SetWindowLong to read or write a window's extended style
    ''' bits, used by SkinMDI on the MdiClient.
    ''' </summary>
    Private Const GWL_EXSTYLE As Integer = (-20)
    ''' <summary>
    ''' Extended-style bit that gives a window its sunken 3D border; SkinMDI clears it on the
    ''' MdiClient so the child area looks flat.
    ''' </summary>
    Private Const WS_EX_CLIENTEDGE As Integer = &H200
    <DllImport("User32.Dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function SetWindowLong(ByVal hWnd As IntPtr, ByVal nIndex As Integer, ByVal dwNewLong As Integer) As Integer
    End Function
    <DllImport("User32.Dll", CharSet:=CharSet.Auto, SetLastError:=True)>
    Private Shared Function GetWindowLong(ByVal hWnd As IntPtr, ByVal nIndex As Integer) As Integer
    End Function

    ''' <summary>
    ''' ReleaseCapture and SendMessage are used together by PanelBarraTitulo_MouseMove to drag the
    ''' borderless form from the custom title panel.
    ''' </summary>
    <DllImport("user32.DLL", EntryPoint:="ReleaseCapture")>
    Private Shared Sub ReleaseCapture()
    End Sub
    <DllImport("user32.DLL", EntryPoint:="SendMessage")>
    Private Shared Sub SendMessage(ByVal hWnd As System.IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
    End Sub

    Dim etiqueta As String
    ''' <summary>
    ''' Guard for CboEmpresas_SelectedIndexChanged: while it is 0 the handler skips company loading,
    ''' so filling the combo during Load does not trigger it; Load sets it to 1 before calling the
    ''' handler once by hand.
    ''' </summary>
    Dim iOpcEmpresa As Integer = 0
    ''' <summary>
    ''' Set to 1 when showSubMenu opens a panel and reset to 0 by hideSubMenu.
    ''' </summary>
    Dim iCboSH As Integer = 0
    Dim hexColorOverBack As String
    Dim OverBackBlackModulo As Color
    Private icoImg As Icon
    ''' <summary>
    ''' Name of the submenu panel that showSubMenu last opened, or empty; comparing against it lets
    ''' a second click on the same group button close that panel instead of reopening it.
    ''' </summary>
    Dim sSubMenuActual As String = ""
    Private imgLogo As Image
    Private mibackWorkIntro As miBackWorker = New miBackWorker
    ''' <summary>
    ''' Draws a navy ring, 7 pixels wide, whose diameter is the smaller client dimension, centered
    ''' horizontally and touching the top edge. Example: a 1200x800 client gives diameter 800 and x
    ''' = 600 - 400 = 200. The divisions are floating point and the result is rounded into the
    ''' Integer.
    ''' </summary>
    Private Sub frmInicioSistema_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim miDiametro As Integer = Math.Min(ClientRectangle.Width, ClientRectangle.Height)
        Dim x As Integer = ClientRectangle.Width / 2 - miDiametro / 2
        Dim miPluma As New System.Drawing.Pen(Brushes.Navy, 7)
        e.Graphics.DrawEllipse(miPluma, New Rectangle(x, 0, miDiametro, miDiametro))

    End Sub

    ''' <summary>
    ''' Runs on every resize: it caps the size at the working area of the screen that holds the
    ''' window, so the borderless form cannot be maximized over the taskbar. Invalidate is needed
    ''' because Paint sizes the ring from the current client area.
    ''' </summary>
    Private Sub frmInicioSistema_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        '##### Que no pueda pasar este tamaño de la ventana #####
        Me.MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs on every mouse move over the title panel: it releases the mouse capture and sends
    ''' WM_SYSCOMMAND with the move-by-caption command, so Windows starts a normal window drag as if
    ''' the title panel were a real caption bar.
    ''' </summary>
    Private Sub PanelBarraTitulo_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelBarraTitulo.MouseMove
        '##### Para mover la ventana ####
        On Error Resume Next 'user32 is missing under Mono
        ReleaseCapture()
        SendMessage(Me.Handle, &H112&, &HF012&, 0)
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes every failing step below silently fall through to the next one,
    ''' so a missing dataset or skin error still lets Load reach Me.Visible = True and
    ''' CancelarModal.
    ''' </summary>
    Private Sub frmInicioSistema_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' The form stays hidden while the intro modal runs and the menus are built, and it only
        ' appears at the end of Load.
        Me.Visible = False
        frmLogin.Close()
        mibackWorkIntro.IniciarModal(1)
        Me.MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        '##### Cargar color #####
        pubColorButtonsBackColorMenu()


        '##### Cargar Datasets #####
        Carga_dtEmpresas()
        Carga_dtSucursales()
        '##### Cargar Skin #####
        SkinMDI()
        CargaMenu()
        hideSubMenu()
        lblUsuario.Text = Trim(Glb_Usuario)

        ' The combo is filled while iOpcEmpresa is still 0, so any SelectedIndexChanged raised
        ' here does nothing.
        pubRellenarCboEmpresas(CboEmpresas, False)

        iOpcEmpresa = 1
        ' Once the guard is set, the handler is called directly so the currently selected company
        ' is loaded once, together with its labels, report prefix and logo.
        CboEmpresas_SelectedIndexChanged(sender, e)

        btnModulo.Text = My.Application.Info.ProductName
        lblCopyrigth.Text = String.Concat("   ", My.Application.Info.Copyright)
        lblEmpresaAplicacion.Text = String.Concat("   ", GLb_NombreEmpresa)
        lblVersionApp.Text = String.Concat(" V-", My.Application.Info.Version.ToString())

        If Glb_iCambiar_pass = 1 Then
            ' The dialog keeps reopening until something sets Glb_iCambiar_pass to a value other
            ' than 1. Load does not finish and the form stays hidden until then.
            While Glb_iCambiar_pass = 1
                ' The stored password is written into the dialog again before each showing,
                ' because the loop reopens the same default form instance.
                frmCambiarContraseña.txtPassword.Text = Glb_user_pass
                frmCambiarContraseña.ShowDialog()
            End While
        End If
        ' CancelarModal runs after the form is visible and after any password dialog has closed.
        Me.Visible = True
        mibackWorkIntro.CancelarModal()
    End Sub
    ''' <summary>
    ''' Loads the logo for the current company from a file named "logo" plus Glb_Id_Empresa plus
    ''' ".png" in Glb_rutaImgLogo; for example an id of 01 looks for logo01.png. If the file is
    ''' missing, the picture is cleared, so a logo from the previous company does not stay on
    ''' screen.
    ''' </summary>
    Sub LogoEmpresa()
        If File.Exists(Glb_rutaImgLogo + "\logo" + Glb_Id_Empresa + ".png") Then
            PicLogo.Image = System.Drawing.Image.FromFile(Glb_rutaImgLogo + "\logo" + Glb_Id_Empresa + ".png")
        Else
            PicLogo.Image = Nothing
        End If

    End Sub
    ''' <summary>
    ''' Applies the shell's look: dark fixed colors for the form and side menu, plus one accent
    ''' color chosen from the product name for the module button, the group buttons and the status
    ''' strip. It also makes the form borderless and maximized, and flattens the MDI client area.
    ''' </summary>
    Sub SkinMDI()
        Dim ColorStringUno As String
        Dim FontSistema As String = "Tahoma"

        Dim ColorFondoMenuLateral As Color = ColorTranslator.FromHtml("#212121")
        Dim ColorFondoForma As Color = ColorTranslator.FromHtml("#494949")
        Dim ColorFuenteMenu As Color = ColorTranslator.FromHtml("#FFFFFF")
        Dim ColorFondoPanel As Color = System.Drawing.Color.DimGray
        Dim ColorFondoSideMenu As Color = System.Drawing.Color.Black
        Dim ColorLetrasStatusDisponibles As Color = System.Drawing.Color.Black
        Dim ToolStripColor As Color = System.Drawing.Color.WhiteSmoke

        LogoEmpresa()

        'COLORES DEPENDIENDO DEL MODULO
        Dim FondoModulo As Color

        ' Each known product name maps to its own accent hex color; any other name falls to the
        ' Case Else default, so ColorStringUno is always set before FromHtml reads it.
        Select Case My.Application.Info.ProductName
            Case "elraVia"
                ColorStringUno = "#a81919"

            Case "eNetClientes"
                ColorStringUno = "#dba230"

            Case "eNetTesoreria"
                ColorStringUno = "#207f0e"

            Case "eNetCompras"
                ColorStringUno = "#8100cc"

            Case "eNetAlmacen"
                ColorStringUno = "#e87700"

            Case "eNetVentas"
                ColorStringUno = "#a36f00"

            Case Else
                ColorStringUno = "#009e64"

        End Select

        FondoModulo = ColorTranslator.FromHtml(ColorStringUno)

        Me.BackColor = ColorFondoForma
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        ' The working-area cap is set before maximizing so the borderless window fills the screen
        ' without covering the taskbar.
        Me.MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        Me.WindowState = FormWindowState.Maximized
        '##### Color de ventanas dentro del MDI #####
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MdiClient Then
                ctl.BackColor = Color.DimGray
                '##### Deshabilitar el 3D del Mdi #####
                Dim intRet As Integer = 0
                intRet = GetWindowLong(ctl.Handle, GWL_EXSTYLE)
                ' Only the client-edge bit is cleared and the other extended-style bits are kept.
                intRet = intRet And Not WS_EX_CLIENTEDGE
                SetWindowLong(ctl.Handle, GWL_EXSTYLE, intRet)
                ' Changing the window style does not redraw the frame by itself; changing the
                ' width forces a relayout so the client area is shown without its 3D edge.
                ctl.Width = ctl.Width + 1
                Exit For
            End If
        Next
        '##### Panel logo #####
        PanelLogo.BorderStyle = System.Windows.Forms.BorderStyle.None

        '##### Panel Logo #####
        PicLogo.BackgroundImageLayout = ImageLayout.Stretch

        '##### Boton modulo #####
        btnModulo.BackColor = FondoModulo
        ' Hover color equals the normal color, so the button does not change color under the
        ' mouse.
        btnModulo.FlatAppearance.MouseOverBackColor = FondoModulo
        btnModulo.FlatAppearance.BorderColor = Color.DimGray
        btnModulo.FlatAppearance.BorderSize = 0
        btnModulo.ForeColor = ColorFuenteMenu
        btnModulo.FlatStyle = FlatStyle.Flat
        btnModulo.TextAlign = ContentAlignment.MiddleCenter
        btnModulo.Font = New System.Drawing.Font(FontSistema, 12, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton General #####
        btnGeneral.BackColor = FondoModulo
        btnGeneral.FlatAppearance.MouseOverBackColor = FondoModulo
        btnGeneral.BackgroundImageLayout = ImageLayout.Stretch
        btnGeneral.FlatAppearance.BorderColor = Color.DimGray
        btnGeneral.FlatAppearance.BorderSize = 0
        btnGeneral.ForeColor = ColorFuenteMenu
        btnGeneral.FlatStyle = FlatStyle.Flat
        btnGeneral.TextAlign = ContentAlignment.MiddleLeft
        ' The group buttons' captions start with spaces, which push the text to the right of where
        ' the background icon is drawn; the MouseLeave handlers put that icon back.
        btnGeneral.Text = "        General"
        btnGeneral.Cursor = Cursors.Hand
        btnGeneral.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton Operaciones #####
        btnOperaciones.BackColor = FondoModulo
        btnOperaciones.FlatAppearance.MouseOverBackColor = FondoModulo
        btnOperaciones.BackgroundImageLayout = ImageLayout.Stretch
        btnOperaciones.FlatAppearance.BorderColor = Color.DimGray
        btnOperaciones.FlatAppearance.BorderSize = 0
        btnOperaciones.ForeColor = ColorFuenteMenu
        btnOperaciones.FlatStyle = FlatStyle.Flat
        btnOperaciones.TextAlign = ContentAlignment.MiddleLeft
        btnOperaciones.Text = "        Operaciones"
        btnOperaciones.Cursor = Cursors.Hand
        btnOperaciones.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton Reportes #####
        btnReportes.BackColor = FondoModulo
        btnReportes.FlatAppearance.MouseOverBackColor = FondoModulo
        btnReportes.BackgroundImageLayout = ImageLayout.Stretch
        btnReportes.FlatAppearance.BorderColor = Color.DimGray
        btnReportes.FlatAppearance.BorderSize = 0
        btnReportes.ForeColor = ColorFuenteMenu
        btnReportes.FlatStyle = FlatStyle.Flat
        btnReportes.TextAlign = ContentAlignment.MiddleLeft
        btnReportes.Text = "        Reportes"
        btnReportes.Cursor = Cursors.Hand
        btnReportes.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton Utilerias #####
        btnUtilerias.BackColor = FondoModulo
        btnUtilerias.FlatAppearance.MouseOverBackColor = FondoModulo
        btnUtilerias.BackgroundImageLayout = ImageLayout.Stretch
        btnUtilerias.FlatAppearance.BorderColor = Color.DimGray
        btnUtilerias.FlatAppearance.BorderSize = 0
        btnUtilerias.ForeColor = ColorFuenteMenu
        btnUtilerias.FlatStyle = FlatStyle.Flat
        btnUtilerias.TextAlign = ContentAlignment.MiddleLeft
        btnUtilerias.Text = "        Utilerias"
        btnUtilerias.Cursor = Cursors.Hand
        btnUtilerias.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton Conta Electronica #####
        btnConta.BackColor = FondoModulo
        btnConta.FlatAppearance.MouseOverBackColor = FondoModulo
        btnConta.BackgroundImageLayout = ImageLayout.Stretch
        btnConta.FlatAppearance.BorderColor = Color.DimGray
        btnConta.FlatAppearance.BorderSize = 0
        btnConta.ForeColor = ColorFuenteMenu
        btnConta.FlatStyle = FlatStyle.Flat
        btnConta.TextAlign = ContentAlignment.MiddleLeft
        btnConta.Text = "        Conta Electronica"
        btnConta.Cursor = Cursors.Hand
        btnConta.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Botón Edos Financieros #####
        btnEEFF.BackColor = FondoModulo
        btnEEFF.FlatAppearance.MouseOverBackColor = FondoModulo
        btnEEFF.BackgroundImageLayout = ImageLayout.Stretch
        btnEEFF.FlatAppearance.BorderColor = Color.DimGray
        btnEEFF.FlatAppearance.BorderSize = 0
        btnEEFF.ForeColor = ColorFuenteMenu
        btnEEFF.FlatStyle = FlatStyle.Flat
        btnEEFF.TextAlign = ContentAlignment.MiddleLeft
        btnEEFF.Text = "        Edos Financieros"
        btnEEFF.Cursor = Cursors.Hand
        btnEEFF.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Boton Maximizar #####
        btnMaximizar.BackColor = ColorFondoMenuLateral
        btnMaximizar.FlatAppearance.MouseOverBackColor = Color.DimGray
        btnMaximizar.FlatAppearance.BorderSize = 0
        btnMaximizar.FlatStyle = FlatStyle.Flat
        btnMaximizar.Cursor = Cursors.Hand

        '##### Boton Minimizar #####
        btnMinimizar.BackColor = ColorFondoMenuLateral
        btnMinimizar.FlatAppearance.MouseOverBackColor = Color.DimGray
        btnMinimizar.FlatAppearance.BorderSize = 0
        btnMinimizar.FlatStyle = FlatStyle.Flat
        btnMinimizar.Cursor = Cursors.Hand

        '##### Boton Cerrar #####
        btnCerrar.BackColor = ColorFondoMenuLateral
        btnCerrar.FlatAppearance.MouseOverBackColor = Color.OrangeRed
        btnCerrar.FlatAppearance.BorderSize = 0
        btnCerrar.FlatStyle = FlatStyle.Flat
        btnCerrar.Cursor = Cursors.Hand

        'STATUS STRIP
        StatusStrip.BackColor = FondoModulo
        StatusStrip.ForeColor = ColorFuenteMenu
        StatusStrip.Font = New System.Drawing.Font(FontSistema, 8, FontStyle.Bold, GraphicsUnit.Point, 0)

        '##### Panel titulo y Panel Side Menu #####
        PanelBarraTitulo.BackColor = ColorFondoMenuLateral
        panelSideMenu.BackColor = ColorFondoMenuLateral
        panelSideMenu.BorderStyle = System.Windows.Forms.BorderStyle.None

        lblTituloPantalla.ForeColor = ColorFuenteMenu
        lblTituloPantalla.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        PanelBarraTitulo.ForeColor = ColorFuenteMenu
        PanelBarraTitulo.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        PanelBarraTitulo.ForeColor = ColorFuenteMenu
        PanelBarraTitulo.Font = New System.Drawing.Font(FontSistema, 11, FontStyle.Bold, GraphicsUnit.Point, 0)
        lblTituloAplicacion.ForeColor = ColorFuenteMenu
        lblTituloAplicacion.Font = New System.Drawing.Font(FontSistema, 8, FontStyle.Regular, GraphicsUnit.Point, 0)
        lblCopyrigth.ForeColor = ColorFuenteMenu
        lblCopyrigth.Font = New System.Drawing.Font(FontSistema, 8, FontStyle.Regular, GraphicsUnit.Point, 0)
        lblEmpresaAplicacion.ForeColor = ColorFuenteMenu
        lblEmpresaAplicacion.Font = New System.Drawing.Font(FontSistema, 8, FontStyle.Regular, GraphicsUnit.Point, 0)
        lblVersionApp.ForeColor = ColorFuenteMenu
        lblVersionApp.Font = New System.Drawing.Font(FontSistema, 8, FontStyle.Regular, GraphicsUnit.Point, 0)

    End Sub

    ''' <summary>
    ''' Builds one 250x30 button for each row of Glb_dtAccesos_Perfil and stacks it in the submenu
    ''' panel of the row's Grupo. Matching is trimmed and case-insensitive, and the panels are
    ''' GENERAL, OPERACIONES, REPORTES, UTILERIAS, CONTA ELECTRONICA and EDOS FINANCIEROS. Each
    ''' button's Name comes from the forma column and its Text from Descripcion, and both are read
    ''' later by Click_btn_menus and MdiChildActivate.
    ''' </summary>
    Sub CargaMenu()


        Dim GrupoAdmin As String = ""
        Dim xPosX As Integer = 0
        Dim xPosY As Integer = 0
        Dim ColorStringUno As String
        Dim ColorStringDos As String
        Dim ColorFondoAutenticacion As Color
        Dim ColorBordeAutenticacion As Color

        Dim ColorFondoBoton As Color

        Dim FontBoton As String = "Tahoma"

        ColorStringUno = "#303030"
        ColorStringDos = "#424242"
        ColorFondoAutenticacion = ColorTranslator.FromHtml(ColorStringUno)
        ColorBordeAutenticacion = ColorTranslator.FromHtml(ColorStringDos)

        Dim totalAltura As Integer = 0

        ' Available height of the side menu after the logo panel and company combo are taken out.
        totalAltura = panelSideMenu.Height - PanelLogo.Height - CboEmpresas.Height

        'RECORREMOS LOS GRUPOS DEL PERFIL
        For Each fila As DataRow In Glb_dtAccesos_Perfil.Rows

            '#### Label ####
            If UCase(Trim(GrupoAdmin)) <> UCase(Trim(fila("Grupo"))) Then
                ' The vertical offset restarts only when Grupo changes from the previous matched
                ' row, so rows of one group must be adjacent to stack. For example, the rows
                ' General, General, Reportes are placed at y 0 and 30 in the General panel, then
                ' at y 0 in Reportes.
                xPosY = 0
            End If

            ' Only Case Else exists, so every row gets a button whatever its Tipo column holds.
            Select Case UCase(Trim(fila("Tipo")))
                Case Else
                    Dim Label As New Button
                    Label.Size = New System.Drawing.Size(250, 30)
                    Label.BackColor = ColorFondoAutenticacion
                    Label.FlatAppearance.BorderColor = ColorBordeAutenticacion
                    Label.FlatAppearance.BorderSize = 1
                    Label.ForeColor = Color.White
                    Label.FlatStyle = FlatStyle.Flat
                    Label.TextAlign = ContentAlignment.MiddleLeft
                    Label.Font = New System.Drawing.Font(FontBoton, 9.75, FontStyle.Regular, GraphicsUnit.Point, 0)

                    '##### Administracion #####
                    If UCase(Trim(fila("Grupo"))) = "GENERAL" Then
                        GrupoAdmin = fila("Grupo")
                        ' Name holds the form identifier that lF_oFormulario receives on click,
                        ' and MdiChildActivate compares it with the active child's Name.
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelGeneralSubMenu.Controls.Add(Label)
                        Label.Show()
                        ' Each button is 30 pixels high, so adding 30 places the next button of
                        ' the same group directly below this one.
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

                    '##### Operaciones #####
                    If UCase(Trim(fila("Grupo"))) = "OPERACIONES" Then
                        GrupoAdmin = fila("Grupo")
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelOperacionesSubMenu.Controls.Add(Label)
                        Label.Show()
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

                    '##### Reportes #####
                    If UCase(Trim(fila("Grupo"))) = "REPORTES" Then
                        GrupoAdmin = fila("Grupo")
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelReportesSubMenu.Controls.Add(Label)
                        Label.Show()
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

                    '##### Utilerias #####
                    If UCase(Trim(fila("Grupo"))) = "UTILERIAS" Then
                        GrupoAdmin = fila("Grupo")
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelUtileriasSubMenu.Controls.Add(Label)
                        Label.Show()
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

                    '##### Conta electronica#####
                    If UCase(Trim(fila("Grupo"))) = "CONTA ELECTRONICA" Then
                        GrupoAdmin = fila("Grupo")
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelContaSubMenu.Controls.Add(Label)
                        Label.Show()
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

                    '##### Edos Financieros #####
                    If UCase(Trim(fila("Grupo"))) = "EDOS FINANCIEROS" Then
                        GrupoAdmin = fila("Grupo")
                        Label.Name = fila("forma")
                        Label.Text = fila("Descripcion")
                        ' This panel alone turns AutoScroll off and sizes its buttons to the panel
                        ' width minus 2, instead of the fixed 250.
                        panelEdosFinancieros.AutoScroll = False
                        Label.Size = New System.Drawing.Size(panelEdosFinancieros.Width - 2, 30)
                        Label.Location = New System.Drawing.Point(xPosX, xPosY)
                        panelEdosFinancieros.Controls.Add(Label)
                        Label.Show()
                        xPosY = xPosY + 30
                        AddHandler Label.Click, AddressOf Click_btn_menus

                    End If

            End Select
        Next

    End Sub

    ''' <summary>
    ''' Shared click handler for every runtime menu button. It reads Name and Text through late
    ''' binding on sender, passes the form name to lF_oFormulario, shows the caption as the screen
    ''' title, then closes all submenu panels.
    ''' </summary>
    Sub Click_btn_menus(sender As Object, e As EventArgs)
        Call lF_oFormulario(sender.name.ToString)
        lblTituloPantalla.Text = sender.text.ToString
        hideSubMenu()
    End Sub


    ''' <summary>
    ''' Does nothing while the combo is empty or iOpcEmpresa is 0. When DatosEmpresa returns True
    ''' for the trimmed combo text, it stores that text as the current company id, refreshes the
    ''' footer labels and runs GlbPrefijoReporte.
    ''' </summary>
    Private Sub CboEmpresas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboEmpresas.SelectedIndexChanged
        If CboEmpresas.Items.Count > 0 And iOpcEmpresa = 1 Then

            If DatosEmpresa(CboEmpresas.Text.Trim) = True Then

                Glb_Id_Empresa = CboEmpresas.Text.Trim
                lblTituloAplicacion.Text = "   " + My.Application.Info.ProductName
                lblCopyrigth.Text = "   " + My.Application.Info.Copyright
                lblEmpresaAplicacion.Text = "   " + GLb_NombreEmpresa
                lblVersionApp.Text = " V-" + My.Application.Info.Version.ToString
                hideSubMenu()

                GlbPrefijoReporte()

            End If

            ' The logo is reloaded even when DatosEmpresa fails, in which case it uses whatever
            ' Glb_Id_Empresa already held.
            LogoEmpresa()

        End If
        ' This is outside both checks, so every selection change closes all open child forms,
        ' including changes the guard ignores.
        cerrar()

    End Sub

    Sub cerrar()
        ' MdiChildren returns an array of the children, so closing each one here does not change
        ' the collection being looped over.
        For Each hijo As Form In MdiChildren
            hijo.Close()
        Next
    End Sub

    ''' <summary>
    ''' Toggles one submenu: all panels are hidden first, then the requested panel opens unless it
    ''' is the one already recorded as open. For example, clicking General twice opens and then
    ''' closes it, and clicking Reportes while General is open switches panels.
    ''' </summary>
    Private Sub showSubMenu(ByVal subMenu As Panel)
        hideSubMenu()
        If subMenu.Name = sSubMenuActual Then
            sSubMenuActual = ""
        Else
            ' hideSubMenu has just set iCboSH to 0, so this branch runs whenever the panel is not
            ' the current one.
            If iCboSH = 0 Then
                sSubMenuActual = subMenu.Name
                subMenu.Visible = True
                iCboSH = 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides all six submenu panels and shows the Panel_Incidencias panel instead. It does not
    ''' clear sSubMenuActual.
    ''' </summary>
    Private Sub hideSubMenu()
        iCboSH = 0
        panelGeneralSubMenu.Visible = False
        panelOperacionesSubMenu.Visible = False
        panelReportesSubMenu.Visible = False
        panelUtileriasSubMenu.Visible = False
        panelEdosFinancieros.Visible = False
        panelContaSubMenu.Visible = False

        Panel_Incidencias.Visible = True

    End Sub

    Private Sub PanelBarraTitulo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelBarraTitulo.Paint

    End Sub

    Private Sub btnMinimizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimizar.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnMaximizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximizar.Click
        Me.MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        Me.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' After a Yes, the form is disposed and closed, and End then stops the whole process right
    ''' away.
    ''' </summary>
    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        If MsgBox("Seguro Que Deseas Salir Del Sistema", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Salir Del Sistema") = MsgBoxResult.Yes Then
            Me.Dispose()
            Me.Close()
            End
        End If
    End Sub

    Private Sub btnGeneral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneral.Click
        showSubMenu(panelGeneralSubMenu)
    End Sub

    Private Sub btnOperaciones_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperaciones.Click
        showSubMenu(panelOperacionesSubMenu)
    End Sub

    Private Sub btnReportes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportes.Click
        showSubMenu(panelReportesSubMenu)
    End Sub

    Private Sub btnUtilerias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilerias.Click
        showSubMenu(panelUtileriasSubMenu)
    End Sub

    Private Sub btnConta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConta.Click
        showSubMenu(panelContaSubMenu)
    End Sub

    Private Sub btnEEFF_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEEFF.Click
        showSubMenu(panelEdosFinancieros)
    End Sub

    Private Sub btnGeneral_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneral.MouseEnter
        ' While the pointer is over a group button its background icon is removed, and MouseLeave
        ' restores it from the resources.
        btnGeneral.BackgroundImage = Nothing
    End Sub

    Private Sub btnGeneral_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGeneral.MouseLeave
        btnGeneral.BackgroundImage = My.Resources.general
    End Sub

    Private Sub btnOperaciones_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperaciones.MouseEnter
        btnOperaciones.BackgroundImage = Nothing
    End Sub

    Private Sub btnOperaciones_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOperaciones.MouseLeave
        btnOperaciones.BackgroundImage = My.Resources.operaciones
    End Sub

    Private Sub btnReportes_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportes.MouseEnter
        btnReportes.BackgroundImage = Nothing
    End Sub

    Private Sub btnReportes_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReportes.MouseLeave
        btnReportes.BackgroundImage = My.Resources.reportes
    End Sub

    Private Sub btnUtilerias_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilerias.MouseEnter
        btnUtilerias.BackgroundImage = Nothing
    End Sub

    Private Sub btnUtilerias_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUtilerias.MouseLeave
        btnUtilerias.BackgroundImage = My.Resources.utilerias
    End Sub

    Private Sub btnConta_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConta.MouseEnter
        btnConta.BackgroundImage = Nothing
    End Sub

    Private Sub btnConta_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConta.MouseLeave
        btnConta.BackgroundImage = My.Resources.conta
    End Sub


    ''' <summary>
    ''' Double-clicking the custom title bar only maximizes the window again; it never restores it
    ''' to a smaller size.
    ''' </summary>
    Private Sub PanelBarraTitulo_DoubleClick(sender As Object, e As EventArgs) Handles PanelBarraTitulo.DoubleClick
        Me.MaximumSize = Screen.FromRectangle(Me.Bounds).WorkingArea.Size
        Me.WindowState = FormWindowState.Maximized
    End Sub

    Private Sub Button3_Click_1(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Fills fields on the default instance of the download form, sets its caption and destination
    ''' folder, and shows it modally, so this handler waits until that form closes.
    ''' </summary>
    Private Sub BtnSincReportes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSincReportes.Click
        frmDescargarReportes.lblopcion.Text = "Reporte" 'Para sincronizar con el servidor los reportes 
        frmDescargarReportes.Text = "Sincronizacion de Reportes"
        frmDescargarReportes.txtDestino.Text = "C:\GALTENIX\REPORTES" 'Para que se guarden en la carpeta de reportes
        frmDescargarReportes.ShowDialog()
    End Sub


    ''' <summary>
    ''' Keeps the title label in step with the active child. With no active child, such as after the
    ''' last one closes, the title is cleared. Otherwise the code walks every control in tab order,
    ''' including nested ones, and takes the Text of the first Button whose Name equals the child's
    ''' Name.
    ''' </summary>
    Private Sub MdiPrincipal_MdiChildActivate(sender As Object, e As EventArgs) Handles Me.MdiChildActivate


        If ActiveMdiChild Is Nothing Then
            lblTituloPantalla.Text = ""
        Else

            Dim menu As Control

            ' GetNextControl with forward = True goes through child controls inside containers as
            ' well, so the runtime buttons in the submenu panels are reached.
            menu = Me.GetNextControl(Me, True)

            Do Until menu Is Nothing
                If TypeOf menu Is Button Then
                    If menu.Name = ActiveMdiChild.Name.ToString Then
                        lblTituloPantalla.Text = menu.Text
                        Exit Sub

                    End If
                End If
                ' When no button matches, the loop ends at Nothing and the title keeps its earlier
                ' text.
                menu = Me.GetNextControl(menu, True)
            Loop

        End If



    End Sub

    ''' <summary>
    ''' An empty or blank Glb_sURL_TI_INC does nothing. Otherwise Process.Start hands the value to
    ''' the shell, which opens it with its default handler.
    ''' </summary>
    Private Sub btnInc_Click(sender As Object, e As EventArgs) Handles btnInc.Click
        If Trim(Glb_sURL_TI_INC) = "" Then

        Else
            System.Diagnostics.Process.Start(Glb_sURL_TI_INC)
        End If
    End Sub
End Class
