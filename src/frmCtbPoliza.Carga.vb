' Prepares the journal-entry form for the action held in TxtAccion and, for existing entries,
' loads the header, detail and series data from the database. On load the grid is formatted first.
' InicializaPoliza then sets field availability through ActivaControles and, for BAJA, MODIFICA
' and CONSULTA, calls MuestraPoliza, closing the form when loading fails. MuestraPoliza fills the
' header from PolizasCaptura, records related movement counts, loads the detail and then resolves
' the series through TraerSeriePoliza. Values such as Poliza, Cifra, iRegMovotsinvent,
' FechaSerieIni, FechaSerieFin and SerieAutomatica are set here and read outside these routines;
' errors are reported by message box rather than raised.
Imports System.Data.SqlClient
Partial Public Class frmCtbPoliza
    Inherits System.Windows.Forms.Form

    Private WithEvents CmdImportar As System.Windows.Forms.Button
    Private WithEvents CmdBorrar As System.Windows.Forms.Button

    ''' <summary>
    ''' Centers the row column, right-aligns the debit and credit columns and applies the configured
    ''' grid font. If any step fails, for example because a column name is not found, the remaining
    ''' steps are skipped and the error text is shown.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo OcurrioError
        Grid.Columns.Item("ColRenglon").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        Grid.Columns.Item("ColDebe").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.Columns.Item("ColHaber").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Grid.DefaultCellStyle.Font = New Font(NetVariables.Glb_TipoLetraGrid, NetVariables.Glb_TamLetraGrid, FontStyle.Regular)

        Exit Sub
OcurrioError:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error (FormateaGrid)")
    End Sub

    ''' <summary>
    ''' Every action in InicializaPoliza ends up calling this, so accept, cancel and exit are
    ''' available whatever the mode.
    ''' </summary>
    Private Sub ActivaAcciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True
        CmdSalir.Enabled = True
    End Sub
    ''' <summary>
    ''' The folio field stays read-only in every case. ALTA opens all other header fields. MODIFICA
    ''' also locks company, series and control figure, so the entry's identity cannot change. Any
    ''' other value, including BAJA, CONSULTA or an empty action, locks every field.
    ''' </summary>
    Private Sub ActivaControles(Accion As String)
        Select Case Accion
            Case "ALTA"
                CmbEmpresa.Enabled = True
                CmbSerie.Enabled = True
                TxtFolioPoliza.Enabled = False
                DpFecha.Enabled = True
                TxtCifControl.Enabled = True
                txtReferencia.Enabled = True
                TxtConcepto.Enabled = True
                TxtNomCheque.Enabled = True
            Case "MODIFICA"
                CmbEmpresa.Enabled = False
                CmbSerie.Enabled = False
                TxtFolioPoliza.Enabled = False
                DpFecha.Enabled = True
                TxtCifControl.Enabled = False
                txtReferencia.Enabled = True
                TxtConcepto.Enabled = True
                TxtNomCheque.Enabled = True
            Case Else
                CmbEmpresa.Enabled = False
                CmbSerie.Enabled = False
                TxtFolioPoliza.Enabled = False
                DpFecha.Enabled = False
                TxtCifControl.Enabled = False
                txtReferencia.Enabled = False
                TxtConcepto.Enabled = False
                TxtNomCheque.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' Returns the header to a blank capture state: numeric fields become "0", the status becomes
    ''' "CAPTURA", the user is the current one and MaxRenglon restarts at 0. It runs just before the
    ''' form closes after a failed load.
    ''' </summary>
    Private Sub Reset()
        TxtResultado.Text = ""
        TxtDebe.Text = ""
        TxtHaber.Text = ""
        TxtDescuadre.Text = ""
        TxtFolioPoliza.Text = "0"
        TxtPoliza.Text = "0"
        TxtConcepto.Text = ""
        TxtNomCheque.Text = ""
        TxtImpCheque.Text = "0"
        DpFecha.Value = Format(Date.Today, "dd/MM/yyyy")
        TxtCifControl.Text = "0"
        TxtEstatus.Text = "CAPTURA"
        TxtUsuario.Text = Trim(Glb_Usuario)
        MaxRenglon = 0
    End Sub

    Private Sub frmCtbPoliza_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call FormateaGrid()
        Call InicializaPoliza()
        ' Button availability is evaluated only for the INCLUYENTE profile, compared trimmed and
        ' uppercased. Other profiles keep the buttons as they are.
        If UCase(Trim(NetVariables.Glb_TipoPerfil)) = "INCLUYENTE" Then
            Call VOficina.EvaluarAcciones(Name, CmdNuevo, CmdModificar, CmdConsultar, CmdEliminar)
        End If
    End Sub
    Private Sub InicializaPoliza()
        ' Poliza is read before the Select, so in ALTA it keeps the prior text even though
        ' TxtPoliza is cleared just below.
        Poliza = Trim(TxtPoliza.Text)
        Call ActivaControles(Trim(TxtAccion.Text))
        Select Case Trim(TxtAccion.Text)
            Case "ALTA"
                TxtPoliza.Text = ""
                Text = "Agregando una Nueva Póliza..."
                ' The company list is filled only for new entries, and the global company is
                ' preselected in it.
                Call Conexiones.pubRellenarCboEmpresas(CmbEmpresa, False)
                SeleccionarValorconTexto(CmbEmpresa, Glb_Id_Empresa)
                FramePolizas.Enabled = True
                Call ActivaAcciones()
                Grid.Rows.Clear()
                ' The series combo gets focus only when the Validar_Serie setting is exactly "SI".
                If Validar_Serie = "SI" Then
                    CmbSerie.Focus()
                End If
            Case "BAJA"
                Poliza = Trim(TxtPoliza.Text)
                Text = "Eliminando Póliza de Captura '" & sPoliza(Poliza) & "' (" & Poliza & ")"
                ' The company key is whatever CmbEmpresa holds at this point, since the combo is
                ' not filled for this action. A False result clears the header and closes the form
                ' before the title or buttons matter.
                If MuestraPoliza(CmbEmpresa.Text, Poliza) = False Then
                    Call Reset()
                    Me.Close()
                    Exit Sub
                End If
                FramePolizas.Enabled = False
                Call ActivaAcciones()
                CmdAceptar.Focus()
            Case "MODIFICA"
                Poliza = Trim(TxtPoliza.Text)
                Text = "Modificando Póliza de Captura '" & sPoliza(Poliza) & "' (" & Poliza & ")"
                If MuestraPoliza(CmbEmpresa.Text, Poliza) = False Then
                    Call Reset()
                    Me.Close()
                    Exit Sub
                End If
                ' Keeps the key of the entry being modified in PolizaAnt.
                PolizaAnt = Poliza
                FramePolizas.Enabled = True
                Call ActivaAcciones()
                DpFecha.Enabled = True
            Case "CONSULTA"
                Poliza = Trim(TxtPoliza.Text)
                Text = "Consultando Póliza de Captura '" & sPoliza(Poliza) & "' (" & Poliza & ")"
                If MuestraPoliza(CmbEmpresa.Text, Poliza) = False Then
                    Call Reset()
                    Me.Close()
                    Exit Sub
                End If
                FramePolizas.Enabled = False
                Call ActivaAcciones()
        End Select
    End Sub
    ''' <summary>
    ''' Runs only when an assistant code is entered, and fills only fields that are still empty. The
    ''' series is taken when the combo is blank or "*", and the combo is then locked. The concept is
    ''' taken when blank. With several matching rows, each field ends with the first non-blank value
    ''' found, and a blank series is stored as "*".
    ''' </summary>
    Private Sub Verifica_Asistente()
        Dim Cmd As SqlCommand, dr As SqlDataReader, Consulta As String

        ' Len returns a number here, so any non-zero length counts as True.
        If Len(Trim(TxtAsistentePoliza.Text)) Then
            On Error GoTo OcurrioError
            Consulta = ""
            Consulta = Consulta & " Select asistente_polizas.concepto,  "
            Consulta = Consulta & "        asistente_polizas.serie   "
            Consulta = Consulta & " From   asistente_polizas"
            Consulta = Consulta & " Where  asistente_polizas.asistente = @asistente "

            Cmd = New SqlCommand(Consulta, Glb_cnnServer())
            Cmd.Parameters.AddWithValue("@asistente", Trim(TxtAsistentePoliza.Text))
            dr = Cmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    If Len(Trim(CmbSerie.Text)) = 0 Or Trim(CmbSerie.Text) = "*" Then
                        CmbSerie.Text = Trim(dr.Item("serie"))
                        ' A blank series from the table is turned into "*", which leaves the combo
                        ' eligible for a later row's series.
                        If Len(Trim(CmbSerie.Text)) = 0 Then CmbSerie.Text = "*"
                        CmbSerie.Enabled = False
                    End If
                    If Len(Trim(TxtConcepto.Text)) = 0 Then
                        TxtConcepto.Text = Trim(dr.Item("concepto"))
                    End If
                End While
            End If

            dr.Close()
            dr = Nothing
            Exit Sub
OcurrioError:
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            dr = Nothing
            MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Verifica Asistente )")
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the entry exists and its series resolves. If the entry is not found,
    ''' the series lookup fails or an error occurs, the function exits without setting a result and
    ''' so returns False.
    ''' </summary>
    Private Function MuestraPoliza(ByVal Empresa As String, ByVal Poliza As String) As Boolean
        Dim Cmd As SqlCommand, dr As SqlDataReader, Consulta As String
        Dim cnn As SqlConnection
        On Error GoTo OcurrioError
        cnn = Glb_cnnServer()
        ' Reset before the query so that a failed lookup leaves the movement count at 0.
        iRegMovotsinvent = 0

        Consulta = ""
        Consulta = Consulta & " Select id_Empresa,    "
        Consulta = Consulta & " id_Sucursal,  "
        Consulta = Consulta & " Serie,        "
        Consulta = Consulta & " Numero,       "
        Consulta = Consulta & " Fecha,        "
        Consulta = Consulta & " Estatus,      "
        Consulta = Consulta & " Cifra,        "
        Consulta = Consulta & " Concepto,     "
        Consulta = Consulta & " NomCheque,    "
        Consulta = Consulta & " ImpCheque,    "
        Consulta = Consulta & " Referencia,   "
        Consulta = Consulta & " AutoNumSuc,   "
        Consulta = Consulta & " Usuario,      "
        Consulta = Consulta & " FechaCap,     "
        Consulta = Consulta & " Fum          , "
        ' The two subqueries count movement header and movement detail rows that reference this
        ' entry.
        Consulta = Consulta & " (SELECT COUNT(*) FROM MOVTOSINVENT WHERE POLIZA=PolizasCaptura.POLIZA) AS M, "
        Consulta = Consulta & " (SELECT COUNT(*) FROM MOVTOSINVENTDET WHERE POLIZA=PolizasCaptura.POLIZA) AS MD "
        Consulta = Consulta & " From PolizasCaptura   "
        Consulta = Consulta & " Where Poliza = @poliza   "
        Consulta = Consulta & " And id_empresa = @empresa   "

        Cmd = New SqlCommand(Consulta, cnn)
        Cmd.Parameters.AddWithValue("@poliza", Poliza)
        Cmd.Parameters.AddWithValue("@empresa", Trim(Empresa))
        dr = Cmd.ExecuteReader
        If dr.HasRows = False Then
            MsgBox("La Póliza '" & Poliza & "' no ha sido localizada en la base de Datos.", MsgBoxStyle.Critical, "Poliza No Existe.")
            dr.Close()
            dr = Nothing
            Exit Function
        End If
        While dr.Read
            CmbEmpresa.Text = Trim(dr.Item("id_empresa"))
            CmbSerie.Text = Trim(dr.Item("serie"))
            TxtFolioPoliza.Text = Trim(dr.Item("numero"))
            DpFecha.Value = CDate(dr.Item("fecha")).Date
            TxtEstatus.Text = Trim(dr.Item("estatus"))
            ' TxtCifControl receives the raw value, while Cifra keeps a trimmed copy of it.
            TxtCifControl.Text = dr.Item("cifra")
            Cifra = Trim(dr.Item("Cifra"))
            TxtConcepto.Text = Trim(dr.Item("concepto"))
            TxtNomCheque.Text = Trim(dr.Item("nomcheque"))
            TxtImpCheque.Text = Trim(dr.Item("impcheque"))
            txtReferencia.Text = Trim(dr.Item("referencia"))
            TxtAutonumSuc.Text = Trim(dr.Item("autonumsuc"))
            TxtUsuario.Text = Trim(dr.Item("usuario"))
            DpFechaCaptura.Value = Format(dr.Item("fechacap"), "dd/MM/yyyy")
            TxtFum.Text = Format(dr.Item("fum"), "dd/MM/yyyy HH:mm:ss")

            ' The header count is used unless it is zero or less, and only then is the detail
            ' count used. For example, M=0 and MD=4 gives 4, while M=2 and MD=4 gives 2.
            iRegMovotsinvent = dr.Item("M")
            If iRegMovotsinvent <= 0 Then
                iRegMovotsinvent = dr.Item("MD")
            End If
        End While
        dr.Close()
        dr = Nothing


        ' The detail is loaded before the series is checked, so the grid is already filled even
        ' when TraerSeriePoliza then fails and False is returned.
        Call MuestraPolizaDet(Empresa, Poliza)
        If TraerSeriePoliza() = False Then
            Exit Function
        End If

        Return True
OcurrioError:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error (Error al Mostrar Polizas en Captura)")
    End Function
    ''' <summary>
    ''' A series of "*" means no series: both range dates become the entry's date, the entry is
    ''' marked non-automatic and True is returned without a query. Otherwise the first Series row
    ''' for the company and series supplies the date range and the automatic flag. If no row is
    ''' found, a message is shown and False is returned.
    ''' </summary>
    Private Function TraerSeriePoliza() As Boolean
        Dim Consulta As String, Cmd As SqlCommand, dr As SqlDataReader
        If Trim(CmbSerie.Text) = "*" Then
            FechaSerieIni = DpFecha.Value
            FechaSerieFin = DpFecha.Value
            SerieAutomatica = False
            Return True
        End If
        ' Cleared before the query so that any failure path leaves the series non-automatic.
        SerieAutomatica = False
        On Error GoTo OcurrioError
        Consulta = ""
        Consulta = Consulta & " Select  *         "
        Consulta = Consulta & " From Series       "
        Consulta = Consulta & " Where id_empresa  = @empresa   "
        Consulta = Consulta & " And   Serie       = @serie     "
        Cmd = New SqlCommand(Consulta, Glb_cnnServer())
        Cmd.Parameters.AddWithValue("@empresa", Trim(CmbEmpresa.Text))
        Cmd.Parameters.AddWithValue("@serie", Trim(CmbSerie.Text))
        dr = Cmd.ExecuteReader
        If dr.HasRows = False Then
            dr.Close()
            dr = Nothing
            MsgBox("La Serie de la Póliza Registrada Para La Empresa '" & Trim(CmbEmpresa.Text) & "' No existe.", MsgBoxStyle.Critical, "Serie de Póliza '" & Trim(CmbSerie.Text) & "' No Existe.")
            Exit Function
        End If
        dr.Read()
        FechaSerieIni = dr.Item("fechainicio")
        FechaSerieFin = dr.Item("fechafin")
        ' The series is automatic when the first character of automatica is "S" or "s". Values
        ' such as "SI" or "s" give True, and "N" or an empty value give False.
        SerieAutomatica = IIf(UCase(Mid(dr.Item("automatica"), 1, 1)) = "S", True, False)
        dr.Close()
        dr = Nothing
        Return True
OcurrioError:
        If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( Error al Traer Serie de Poliza )")
    End Function

End Class
