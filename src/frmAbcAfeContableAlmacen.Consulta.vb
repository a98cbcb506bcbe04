' Builds and runs the queries behind a form that links divisions, departments, families and
' articles to accounting accounts for warehouse movements, and switches which controls the user
' can change. EstableceSql builds one SELECT in two forms. RellenaGrid uses the filtered-list form
' to fill the grid, and TraerDatosAfContable uses the single-record form to load the edit boxes.
' The chkPorArticulo checkbox decides whether rows come from families or from articles. Every
' query runs on the shared Glb_cnnServer connection and is limited to Glb_Id_Empresa. The
' single-record form reads the sFam, sDep, sDiv and sArt fields, so those must be set before it
' runs.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Runtime.InteropServices


Partial Public Class frmAbcAfeContableAlmacen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Centers the date and user columns and sets the grid font. Any failure, such as a column name
    ''' the grid lacks, is shown in a message box instead of being raised to the caller.
    ''' </summary>
    Private Sub FormateaGrid()
        On Error GoTo Error_Renamed

        Grid.Columns("ColFum").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.Columns("ColId_Usuario").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Grid.DefaultCellStyle.Font = New Font("Arial", 8.25, FontStyle.Regular)

        Exit Sub
Error_Renamed:
        Beep()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( FormateaGrid )")

    End Sub

    ''' <summary>
    ''' Enables all three groups of account boxes (the _Ini, _Fin and unsuffixed sets) together with
    ''' the account range boxes. DesActivaControles is its counterpart for the same controls.
    ''' </summary>
    Private Sub ActivaControles()

        Txt_Almacen_Ini.Enabled = True
        Txt_Ventas_Ini.Enabled = True
        Txt_Canc_Ini.Enabled = True
        txt_Devo_Ini.Enabled = True
        txt_DevoRefact_Ini.Enabled = True
        txt_TransferOri_Ini.Enabled = True
        txt_TransferDes_Ini.Enabled = True
        txt_GtiaNoReem_Ini.Enabled = True
        txt_GtiaReem_Ini.Enabled = True

        txt_Costos_Ini.Enabled = True
        txt_CostoRemision_Ini.Enabled = True


        Txt_Almacen_Fin.Enabled = True
        Txt_Ventas_Fin.Enabled = True
        Txt_Canc_Fin.Enabled = True
        txt_Devo_Fin.Enabled = True
        txt_DevoRefact_Fin.Enabled = True
        txt_TransferOri_Fin.Enabled = True
        txt_TransferDes_Fin.Enabled = True
        txt_GtiaNoReem_Fin.Enabled = True
        txt_GtiaReem_Fin.Enabled = True

        txt_Costos_Fin.Enabled = True
        txt_CostoRemision_Fin.Enabled = True



        Txt_Almacen.Enabled = True
        Txt_Ventas.Enabled = True
        Txt_Canc.Enabled = True
        txt_Devo.Enabled = True
        txt_DevoRefact.Enabled = True
        txt_TransferOri.Enabled = True
        txt_TransferDes.Enabled = True
        txt_GtiaNoReem.Enabled = True
        txt_GtiaReem.Enabled = True

        txt_Costos.Enabled = True
        txt_CostoRemision.Enabled = True


        txtCtaini.Enabled = True
        txtCtaFin.Enabled = True

    End Sub
    ''' <summary>
    ''' Disables the same three groups of account boxes, but also sets txtCtaini and txtCtaFin to
    ''' enabled, so the account range can be edited in both states.
    ''' </summary>
    Private Sub DesActivaControles()

        Txt_Almacen_Ini.Enabled = False
        Txt_Ventas_Ini.Enabled = False
        Txt_Canc_Ini.Enabled = False
        txt_Devo_Ini.Enabled = False
        txt_DevoRefact_Ini.Enabled = False
        txt_TransferOri_Ini.Enabled = False
        txt_TransferDes_Ini.Enabled = False
        txt_GtiaNoReem_Ini.Enabled = False
        txt_GtiaReem_Ini.Enabled = False

        txt_Costos_Ini.Enabled = False
        txt_CostoRemision_Ini.Enabled = False

        Txt_Almacen_Fin.Enabled = False
        Txt_Ventas_Fin.Enabled = False
        Txt_Canc_Fin.Enabled = False
        txt_Devo_Fin.Enabled = False
        txt_DevoRefact_Fin.Enabled = False
        txt_TransferOri_Fin.Enabled = False
        txt_TransferDes_Fin.Enabled = False
        txt_GtiaNoReem_Fin.Enabled = False
        txt_GtiaReem_Fin.Enabled = False

        txt_Costos_Fin.Enabled = False
        txt_CostoRemision_Fin.Enabled = False

        Txt_Almacen.Enabled = False
        Txt_Ventas.Enabled = False
        Txt_Canc.Enabled = False
        txt_Devo.Enabled = False
        txt_DevoRefact.Enabled = False
        txt_TransferOri.Enabled = False
        txt_TransferDes.Enabled = False
        txt_GtiaNoReem.Enabled = False
        txt_GtiaReem.Enabled = False

        txt_Costos.Enabled = False
        txt_CostoRemision.Enabled = False

        txtCtaini.Enabled = True

        txtCtaFin.Enabled = True


    End Sub

    ''' <summary>
    ''' The record actions (modify, consult, delete) switch as one group, apart from the
    ''' accept/cancel pair in ActivaOpciones, so callers can move between browsing and editing
    ''' separately.
    ''' </summary>
    Private Sub ActivaAcciones()

        CmdModificar.Enabled = True
        CmdConsultar.Enabled = True
        CmdEliminar.Enabled = True

    End Sub

    Private Sub ActivaOpciones()
        CmdAceptar.Enabled = True
        CmdCancela.Enabled = True

    End Sub

    Private Sub DesActivaAcciones()

        CmdModificar.Enabled = False
        CmdConsultar.Enabled = False
        CmdEliminar.Enabled = False

    End Sub
    Private Sub DesActivaOpciones()
        CmdAceptar.Enabled = False
        CmdCancela.Enabled = False

    End Sub

    ''' <summary>
    ''' Clears every account box in the three groups, the account range, and the division,
    ''' department and family code and name boxes. txt_Articulo, txtDescripcion, txt_AlmRemision and
    ''' txt_VOR are not cleared here.
    ''' </summary>
    Private Sub Reset()

        Txt_Almacen_Ini.Text = ""
        Txt_Ventas_Ini.Text = ""
        Txt_Canc_Ini.Text = ""
        txt_Devo_Ini.Text = ""
        txt_DevoRefact_Ini.Text = ""
        txt_TransferOri_Ini.Text = ""
        txt_TransferDes_Ini.Text = ""
        txt_GtiaNoReem_Ini.Text = ""
        txt_GtiaReem_Ini.Text = ""


        txt_Costos_Ini.Text = ""
        txt_CostoRemision_Ini.Text = ""
        Txt_Almacen_Fin.Text = ""
        Txt_Ventas_Fin.Text = ""
        Txt_Canc_Fin.Text = ""
        txt_Devo_Fin.Text = ""
        txt_DevoRefact_Fin.Text = ""
        txt_TransferOri_Fin.Text = ""
        txt_TransferDes_Fin.Text = ""
        txt_GtiaNoReem_Fin.Text = ""
        txt_GtiaReem_Fin.Text = ""

        txt_Costos_Fin.Text = ""
        txt_CostoRemision_Fin.Text = ""

        Txt_Almacen.Text = ""
        Txt_Ventas.Text = ""
        Txt_Canc.Text = ""
        txt_Devo.Text = ""
        txt_DevoRefact.Text = ""
        txt_TransferOri.Text = ""
        txt_TransferDes.Text = ""
        txt_GtiaNoReem.Text = ""
        txt_GtiaReem.Text = ""

        txt_Costos.Text = ""
        txt_CostoRemision.Text = ""

        txtCtaini.Text = ""
        txtCtaFin.Text = ""

        txtDep.Text = ""
        txtDepto.Text = ""
        txtDiv.Text = ""
        txtDivision.Text = ""
        txtFam.Text = ""
        txtFamilia.Text = ""


    End Sub

    ''' <summary>
    ''' With iOpc = 1 it builds the list query from the consultation combos. Any other value builds
    ''' a lookup of a single key from sFam, sDep, sDiv and sArt. Each value placed inside quotes has
    ''' its single quotes doubled first, so a value like O'Brien becomes O''Brien in the SQL text.
    ''' </summary>
    Private Function EstableceSql(ByVal iOpc As Integer) As String
        Dim sSql As String = ""

        ' Unchecked means family mode: rows come from alm.Familias, and each family shows its
        ' family-level account settings or empty strings when it has none.
        If chkPorArticulo.Checked = False Then

            'Por Familia
            sSql = sSql & " SELECT '" & Replace(Glb_Id_Empresa, "'", "''") & "' as Id_Empresa, COALESCE (F.Division, '') AS Division, COALESCE (F.Depto, '') AS Depto, COALESCE (F.Familia, '') AS Familia, COALESCE (Articulo, '') AS Articulo, COALESCE (F.Nombre, '') AS Descripcion ,"
            sSql = sSql & " COALESCE (ctactb_Almacen, '') AS Almacen, COALESCE (ctactb_Ventas, '') AS Ventas, COALESCE (ctactb_Canc, '') AS Canc, COALESCE (ctactb_Devo, '') AS Devo, "
            sSql = sSql & " COALESCE (ctactb_DevoReFact, '') AS DevoReFact, COALESCE (ctactb_TransferOri, '') AS TransferOri, COALESCE (ctactb_TransferDes, '') AS TransferDes, "
            sSql = sSql & " COALESCE (ctactb_GtiaNoReem, '') AS GtiaNoReem, COALESCE (ctactb_GtiaReem, '') AS GtiaReem,COALESCE (ctactb_VOR, '') AS VOR,"
            sSql = sSql & " COALESCE (ctactb_Costos, '') AS Costos,COALESCE (ctactb_CostoRemision, '') AS CostoRemision, COALESCE (ctactb_AlmRemision, '') AS AlmRemision, "
            ' A null Fum comes back as 1990/01/01, so the date formatting in RellenaGrid always
            ' receives a date.
            sSql = sSql & " COALESCE (A.Fum,'1990/01/01') AS Fum, COALESCE (A.Id_Usuario, '') AS Id_Usuario,Coalesce(A.PorArticulo ,0) as PorArticulo "

            sSql = sSql & " FROM   alm.Familias F "

            sSql = sSql & " Left Join "
            ' The join keeps only family-level settings, those whose Articulo is null or empty, so
            ' article-level rows for the same family do not repeat a family line.
            sSql = sSql & " afcontable_Almacen A on A.Id_Empresa = '" & Replace(Glb_Id_Empresa, "'", "''") & "' and F.familia=A.Familia   and F.depto=A.Depto and F.division = A.Division  and len(Coalesce(A.Articulo,'')) <=0"

            If iOpc = 1 Then
                sSql = sSql & " Where F.Familia <> ''"
                ' A combo value of "0" means no filter on that level. Any other value adds an
                ' equality condition, and the conditions from the three combos are joined with
                ' AND.
                If CboFamiliaConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Familia ='" & Replace(Trim(CboFamiliaConsulta.SelectedValue), "'", "''") & "'"
                End If
                If CboDeptoConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Depto ='" & Replace(Trim(CboDeptoConsulta.SelectedValue), "'", "''") & "'"
                End If
                If CboDivisionConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Division ='" & Replace(Trim(CboDivisionConsulta.SelectedValue), "'", "''") & "'"
                End If
            Else
                sSql = sSql & " Where F.Familia <> ''"
                sSql = sSql & " And F.Familia ='" & Replace(Trim(sFam), "'", "''") & "'"
                sSql = sSql & " And F.Depto ='" & Replace(Trim(sDep), "'", "''") & "'"
                sSql = sSql & " And F.Division ='" & Replace(Trim(sDiv), "'", "''") & "'"
                ' In the family lookup the article condition is added only when sArt has text.
                If Len(Trim(sArt)) > 0 Then
                    sSql = sSql & " And F.Articulo ='" & Replace(Trim(sArt), "'", "''") & "'"
                End If
            End If
        Else
            'Por Artículo

            sSql = sSql & " SELECT  '" & Replace(Glb_Id_Empresa, "'", "''") & "' as Id_Empresa, COALESCE (F.Division, '') AS Division, COALESCE (F.Depto, '') AS Depto, COALESCE (F.Familia, '') AS Familia, COALESCE (F.Articulo, '') AS Articulo,COALESCE (F.Nombre, '') AS Descripcion, "
            sSql = sSql & " COALESCE (ctactb_Almacen, '') AS Almacen, COALESCE (ctactb_Ventas, '') AS Ventas, COALESCE (ctactb_Canc, '') AS Canc, COALESCE (ctactb_Devo, '') AS Devo, "
            sSql = sSql & " COALESCE (ctactb_DevoReFact, '') AS DevoReFact, COALESCE (ctactb_TransferOri, '') AS TransferOri, COALESCE (ctactb_TransferDes, '') AS TransferDes, "
            sSql = sSql & " COALESCE (ctactb_GtiaNoReem, '') AS GtiaNoReem, COALESCE (ctactb_GtiaReem, '') AS GtiaReem,COALESCE (ctactb_VOR, '') AS VOR, COALESCE (ctactb_Costos, '') AS Costos, "
            sSql = sSql & " COALESCE (ctactb_Costos, '') AS Costos,COALESCE (ctactb_CostoRemision, '') AS CostoRemision,COALESCE (ctactb_AlmRemision, '') AS AlmRemision,  "
            sSql = sSql & " COALESCE (A.Fum,'1990/01/01') AS Fum, COALESCE (A.Id_Usuario, '') AS Id_Usuario,Coalesce(A.PorArticulo ,0) as PorArticulo "

            sSql = sSql & " FROM   alm.Articulos F "

            sSql = sSql & " Left Join "

            ' Here the company is matched through the @Id_Empresa parameter, which both callers
            ' add to the command. The family branch puts the same value into the text instead.
            sSql = sSql & " afcontable_Almacen A on A.Id_Empresa = @Id_Empresa and F.familia=A.Familia   and F.depto=A.Depto and F.division = A.Division and F.Articulo =A.Articulo  "
            If iOpc = 1 Then
                sSql = sSql & " Where F.articulo <> ''"
                If CboFamiliaConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Familia ='" & Replace(Trim(CboFamiliaConsulta.SelectedValue), "'", "''") & "'"
                End If
                If CboDeptoConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Depto ='" & Replace(Trim(CboDeptoConsulta.SelectedValue), "'", "''") & "'"
                End If
                If CboDivisionConsulta.SelectedValue <> "0" Then
                    sSql = sSql & " And F.Division ='" & Replace(Trim(CboDivisionConsulta.SelectedValue), "'", "''") & "'"
                End If
                ' The code box is a substring match. Typing 12 adds LIKE '%12%', which matches any
                ' article whose code contains 12 anywhere.
                If Len(Trim(txtCodigoSDK.Text)) > 0 Then
                    sSql = sSql & " And F.Articulo like '%" & Replace(Trim(txtCodigoSDK.Text), "'", "''") & "%'"
                End If

                ' Only articles whose family has at least one row with PorArticulo = 1 in the same
                ' division and department are listed. Articles therefore appear only under
                ' families set up for per-article accounts.
                sSql = sSql & " And F.Familia in  (select distinct(Familia) From afcontable_Almacen where PorArticulo =1 and Id_Empresa = @Id_Empresa and Division = F.Division and Depto = F.Depto )"

            Else
                sSql = sSql & " Where F.articulo <> ''"
                sSql = sSql & " And F.Familia ='" & Replace(Trim(sFam), "'", "''") & "'"
                sSql = sSql & " And F.Depto ='" & Replace(Trim(sDep), "'", "''") & "'"
                sSql = sSql & " And F.Division ='" & Replace(Trim(sDiv), "'", "''") & "'"
                ' The article lookup always filters on sArt. When sArt is empty this contradicts
                ' the F.articulo <> '' condition above, so no row is returned.
                sSql = sSql & " And F.Articulo ='" & Replace(Trim(sArt), "'", "''") & "'"
            End If

        End If

        ' Both modes sort by the same four key columns, so grid order follows the hierarchy from
        ' division down to article.
        sSql = sSql & " Order By   Division, Depto, Familia, Articulo   "

        Return sSql

    End Function

    ''' <summary>
    ''' Rebuilds the grid from EstableceSql(1). The values added to each row follow the SELECT
    ''' aliases in a fixed order that must match the grid's column order. Per-article rows are
    ''' painted light green, family rows light yellow, and the window title shows how many were
    ''' found.
    ''' </summary>
    Private Sub RellenaGrid()
        On Error GoTo Error_Renamed

        Dim iReg As Integer = 0
        Dim sSql As String = ""

        sSql = EstableceSql(1)


        Me.Cursor = Cursors.WaitCursor
        Grid.Rows.Clear()
        iReg = 0

        Barra.Value = 0
        Dim Cmd As New SqlCommand(sSql, Glb_cnnServer)
        ' The article-mode query uses @Id_Empresa. In family mode the parameter goes unused, which
        ' SqlClient accepts.
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Dim dr As SqlDataReader = Cmd.ExecuteReader()

        If dr.HasRows Then
            While dr.Read()

                Grid.Rows.Add(New Object() {Trim(dr.Item("Id_empresa")), Trim(dr.Item("Division")), Trim(dr.Item("Depto")), Trim(dr.Item("Familia")), Trim(dr.Item("Articulo")), Trim(dr.Item("Descripcion")), _
                                                                  Trim(dr.Item("Almacen")), Trim(dr.Item("Ventas")), Trim(dr.Item("Canc")), Trim(dr.Item("Devo")), Trim(dr.Item("DevoReFact")), Trim(dr.Item("TransferOri")), Trim(dr.Item("TransferDes")), _
                                                                  Trim(dr.Item("GtiaNoReem")), Trim(dr.Item("GtiaReem")), _
                                                                  Trim(dr.Item("Costos")), Trim(dr.Item("VOR")), Trim(dr.Item("CostoRemision")), Trim(dr.Item("AlmRemision")), dr.Item("PorArticulo"), Format(dr.Item("fum"), "dd/MM/yyyy HH:mm:ss"), Trim(dr.Item("Id_Usuario"))})


                If dr.Item("PorArticulo") = 1 Then ' PorArticulo
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightGreen

                Else
                    'Por Familia 
                    Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.LightYellow
                End If
                iReg = iReg + 1
                Barra.Maximum = iReg + 1
                Barra.Value = iReg

            End While
        End If
        Barra.Value = Barra.Maximum
        Me.Text = " ( " & iReg & " ) Afectaciones Contables Encontradas  "
        Me.Cursor = Cursors.Default

        ' An empty row painted yellow is appended after the data, even when the query found
        ' nothing.
        Grid.Rows.Add(New Object() {"", "", "", "", "", "", "", "", ""})

        Grid.Rows(Grid.Rows.Count - 1).DefaultCellStyle.BackColor = Color.Yellow


        dr.Close()
        dr = Nothing

        Exit Sub
' Restores the cursor and closes the reader if it was opened, then reports the error. Rows already
' added stay in the grid.
Error_Renamed:
        Me.Cursor = Cursors.Default
        If dr IsNot Nothing Then dr.Close()
        Beep()
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Error ( RellenaGrid )")

    End Sub
    ''' <summary>
    ''' Loads only the first row of EstableceSql(2) into the edit boxes. It returns True even when
    ''' nothing matched, leaving the boxes as they were, and returns False only when an error is
    ''' caught.
    ''' </summary>
    Public Function TraerDatosAfContable() As Boolean
        Dim sSql As String = ""
        On Error GoTo Error_Renamed

        sSql = EstableceSql(2)

        Dim Cmd As New SqlCommand(sSql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Dim dr As SqlDataReader = Cmd.ExecuteReader()

        If dr.HasRows Then
            dr.Read()
            txtDiv.Text = Trim(dr.Item("Division"))
            txtDep.Text = Trim(dr.Item("Depto"))
            txtFam.Text = Trim(dr.Item("Familia"))
            txtDescripcion.Text = Trim(dr.Item("Descripcion"))
            txt_Articulo.Text = Trim(dr.Item("Articulo"))
            Txt_Almacen.Text = Trim(dr.Item("Almacen"))
            Txt_Ventas.Text = Trim(dr.Item("Ventas"))
            Txt_Canc.Text = Trim(dr.Item("Canc"))
            txt_Devo.Text = Trim(dr.Item("Devo"))
            txt_DevoRefact.Text = Trim(dr.Item("DevoReFact"))
            txt_TransferOri.Text = Trim(dr.Item("TransferOri"))
            txt_TransferDes.Text = Trim(dr.Item("TransferDes"))
            txt_GtiaNoReem.Text = Trim(dr.Item("GtiaNoReem"))
            txt_GtiaReem.Text = Trim(dr.Item("GtiaReem"))
            txt_Costos.Text = Trim(dr.Item("Costos"))
            txt_CostoRemision.Text = Trim(dr.Item("CostoRemision"))
            txt_AlmRemision.Text = Trim(dr.Item("AlmRemision"))
            txt_VOR.Text = Trim(dr.Item("VOR"))
            ' A null PorArticulo arrives as 0 because of the COALESCE, so the checkbox is
            ' unchecked for keys with no stored setting.
            chkPorArtiE.Checked = IIf(dr.Item("PorArticulo") = 1, True, False)


            ' The per-article checkbox can be changed only when a family-level record is loaded.
            ' While an article is shown it stays locked.
            If Len(Trim(txt_Articulo.Text)) <= 0 Then
                chkPorArtiE.Enabled = True
            Else
                chkPorArtiE.Enabled = False
            End If

        End If

        dr.Close()
        dr = Nothing

        Return True
Error_Renamed:
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing

        TraerDatosAfContable = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerDatosAfContable )")
    End Function

    ''' <summary>
    ''' Fills the _Ini account boxes from Cli_TipoDoctos. Each row's key joins Tipo and Subtipo with
    ''' an underscore when Subtipo is not blank, so Tipo DEVOLUCION with Subtipo PRODUCTO gives
    ''' DEVOLUCION_PRODUCTO. Keys are compared in upper case against six fixed names. When several
    ''' rows give the same key the last one read wins, and keys that match no name are ignored.
    ''' </summary>
    Public Sub TraerCtasCliTipoDoctos()

        Dim sSql As String = ""

        On Error GoTo Error_Renamed

        sSql = " Select rtrim(Tipo)  + case when len(rtrim(subtipo))>0 then   '_' + rtrim(subtipo) else '' end    as T ,"
        sSql = sSql & " ctactb_AfContableAlm From Cli_TipoDoctos Where  Id_Empresa = @Id_Empresa"

        Dim Cmd As New SqlCommand(sSql, Glb_cnnServer)
        ' If(Glb_Id_Empresa, "") sends an empty string when the company id is Nothing, so the
        ' parameter always has a value.
        Cmd.Parameters.AddWithValue("@Id_Empresa", If(Glb_Id_Empresa, ""))
        Dim dr As SqlDataReader = Cmd.ExecuteReader()

        If dr.HasRows Then
            While dr.Read()

                If UCase(Trim(dr.Item("T"))) = "FACTURA" Then
                    Txt_Ventas_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If
                If UCase(Trim(dr.Item("T"))) = "CANCELACION_FACTURA" Then
                    Txt_Canc_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If
                If UCase(Trim(dr.Item("T"))) = "DEVOLUCION_PRODUCTO" Then
                    txt_Devo_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If
                If UCase(Trim(dr.Item("T"))) = "DEVOLUCION_REFACTURACION" Then
                    txt_DevoRefact_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If
                If UCase(Trim(dr.Item("T"))) = "GARANTIA_NO_REEMBOLZABLE" Then
                    txt_GtiaNoReem_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If
                If UCase(Trim(dr.Item("T"))) = "GARANTIA_REEMBOLZABLE" Then
                    txt_GtiaReem_Ini.Text = Trim(dr.Item("ctactb_AfContableAlm"))
                End If

            End While
        End If

        dr.Close()
        dr = Nothing

        Exit Sub
Error_Renamed:
        If dr IsNot Nothing Then dr.Close()
        dr = Nothing
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( TraerCtasCliTipoDoctos )")

    End Sub

    ''' <summary>
    ''' Counts AfContable_Almacen rows for the current division, narrowed by department, family and
    ''' article where the code adds those conditions. It returns True when at least one row exists,
    ''' and also returns True when the query fails.
    ''' </summary>
    Public Function ValidaAfContableNivelInferior() As Boolean

        Dim bRes As Boolean = False
        Dim sSql As String = ""

        On Error GoTo Error_Renamed

        sSql = " select count(*) From AfContable_Almacen"
        sSql = sSql & " Where id_empresa = @Id_Empresa"
        sSql = sSql & " And Division= @Division"
        ' The department and family conditions both depend on txtDep having text. Text in txtFam
        ' alone never adds the family filter.
        If Len(Trim(txtDep.Text)) > 0 Then
            sSql = sSql & " And Depto = @Depto"
        End If
        If Len(Trim(txtDep.Text)) > 0 Then
            sSql = sSql & " And Familia = @Familia"
        End If
        If Len(Trim(txt_Articulo.Text)) > 0 Then
            sSql = sSql & " And Articulo = @Articulo"
        End If

        ' All five parameters are added whether or not the SQL text uses them. SqlClient accepts
        ' parameters the command text does not reference.
        Dim Cmd As New SqlCommand(sSql, Glb_cnnServer)
        Cmd.Parameters.AddWithValue("@Id_Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Division", Trim(txtDiv.Text))
        Cmd.Parameters.AddWithValue("@Depto", Trim(txtDep.Text))
        Cmd.Parameters.AddWithValue("@Familia", Trim(txtFam.Text))
        Cmd.Parameters.AddWithValue("@Articulo", Trim(txt_Articulo.Text))
        Dim dr As SqlDataReader = Cmd.ExecuteReader()

        If dr.HasRows Then
            dr.Read()
            ' COUNT(*) always returns one row, so HasRows holds whenever the query succeeds and
            ' the result depends only on the count.
            bRes = (CInt(dr.Item(0)) > 0)
        End If

        dr.Close()

        Return bRes

Error_Renamed:
        If dr IsNot Nothing Then dr.Close()
        Return True


    End Function
End Class
