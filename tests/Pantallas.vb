Imports System.Reflection
Imports System.Data.SqlClient

'What the screen tests share: the program's main window and login, screens opened from the menu,
'their controls, buttons and private handlers, and small writes and reads of the database.
Public Module Pantallas

    Public ReadOnly Property Principal As MdiPrincipal
        Get
            Return Global.elraVia.My.MyProject.Forms.MdiPrincipal
        End Get
    End Property

    Public ReadOnly Property Login As frmLogin
        Get
            Return Global.elraVia.My.MyProject.Forms.frmLogin
        End Get
    End Property

    Public Sub Entrar(Optional Usuario As String = "ADMIN", Optional Password As String = "admin")
        Login.Show()
        Login.TxtUsuario.Text = Usuario
        Login.TxtPassword.Text = Password
        Login.CmdAceptar.PerformClick()
        Application.DoEvents()
    End Sub

    'The session of a screen test: message boxes answered, ADMIN logged in once. The screens write and
    'read dates as dd/MM/yyyy text: the program runs in a day-first culture.
    Public Sub Sesion()
        Dialogos.Iniciar()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("es-MX")
        If Not Principal.Visible Then Entrar()
    End Sub

    'Opens the screen from the menu as the program does and returns it (a child of the main window).
    Public Function Abrir(Forma As String) As Form
        lF_oFormulario(Forma)
        Application.DoEvents()
        Return Principal.MdiChildren.First(Function(f) f.Name = Forma)
    End Function

    Public Sub CerrarHijos()
        For Each Hijo As Form In Principal.MdiChildren
            Hijo.Dispose()
        Next
    End Sub

    Public Function C(Of T As Control)(Forma As Form, Nombre As String) As T
        Return CType(Forma.Controls.Find(Nombre, True).First(), T)
    End Function

    Public Sub Clic(Forma As Form, Boton As String)
        C(Of Button)(Forma, Boton).PerformClick()
        Application.DoEvents()
    End Sub

    'Runs a screen's handler (public or private) as its button or menu would: sender and Args when it takes them.
    Public Sub Evento(Forma As Object, Handler As String, Optional Args As EventArgs = Nothing)
        Dim Metodo As MethodInfo = Forma.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).First(Function(m) m.Name = Handler)
        Metodo.Invoke(Forma, If(Metodo.GetParameters().Length = 0, Nothing, {Forma, If(Args, EventArgs.Empty)}))
        Application.DoEvents()
    End Sub

    'Runs a statement on the program's connection; each pair in Pares is a name and its value.
    Public Sub Sql(Texto As String, ParamArray Pares() As Object)
        Dim Cmd As New SqlCommand(Texto, Glb_cnnServer)
        For i As Integer = 0 To Pares.Length - 2 Step 2
            Cmd.Parameters.AddWithValue(Pares(i), Pares(i + 1))
        Next
        Cmd.ExecuteNonQuery()
    End Sub

    'Runs each statement on a connection of its own.
    Public Sub Limpia(ParamArray Sentencias() As String)
        For Each Sentencia As String In Sentencias
            ConsultaAparte(Sentencia)
        Next
    End Sub

    'First cell of the query's first row (on a connection of its own), or Nothing when there is no row.
    Public Function Valor(Texto As String, ParamArray Pares() As Object) As Object
        Dim Tabla As DataTable = ConsultaAparte(Texto, Pares)
        Return If(Tabla.Rows.Count = 0, Nothing, Tabla.Rows(0)(0))
    End Function

    'Runs Accion on the dialog of type T once the screen shows it modally.
    Public Sub Atiende(Of T As Form)(Accion As Action(Of T))
        Dim Reloj As New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, Sub()
                                   Dim Dialogo = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(d) d.Visible)
                                   If Dialogo Is Nothing Then Exit Sub
                                   Reloj.Dispose()
                                   Accion(Dialogo)
                               End Sub
        Reloj.Start()
    End Sub

    Public Function Hubo(Texto As String) As Boolean
        Return Dialogos.Mensajes.Any(Function(m) m.Contains(Texto))
    End Function

End Module
