' Maintains rows of AfContable_Almacen, which hold the accounting account columns for one company,
' Division, Depto, Familia and Articulo, from a two-tab form: the query tab lists rows in Grid and
' the capture tab edits one. The Modify, Consult and Delete buttons copy the selected row's key
' into the shared fields Empresa, sDiv, sDep, sFam, sArt and iPorArt, set AccionAfeContables to 2,
' 3 or 4, and switch to the capture tab. CmdAceptar then dispatches on that code to
' InsertaAfeContable (code 1), ModificaAfeContable or EliminaAfeContable. Each SQL routine reads
' the capture text boxes directly, trims them and binds them as parameters. The account boxes are
' chained through TextChanged handlers, so typing a start or end account fills several others, and
' leaving an end-account box runs ValidaCuenta on it.
Imports System.Data.SqlClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmAbcAfeContableAlmacen
    Inherits System.Windows.Forms.Form

    ''''''/////////////////////////////////////////////////////////////////////////FUNCIONES
    Private Function InsertaAfeContable() As Boolean
        ' Any runtime error while building or running the command jumps to ErrFunction, which
        ' returns False and shows the error text; the function has no other way to return False.
        On Error GoTo ErrFunction
        Dim Sql As String = ""
        ' Lets the form process pending window messages before the command is built and run.
        DoEvents()

        'Insert
        Sql = ""
        ' The column list and the value list must stay in the same order: twenty-one values map
        ' one to one onto the twenty-one columns named here, so adding a column means adding its
        ' value at the same position.
        Sql = Sql + " Insert Into   "
        Sql = Sql + " AfContable_Almacen    "
        Sql = Sql + " (id_empresa,  "
        Sql = Sql + " Division,   "
        Sql = Sql + " Depto,         "
        Sql = Sql + " Familia,        "
        Sql = Sql + " Articulo,  "
        Sql = Sql + " ctactb_Almacen,"
        Sql = Sql + " ctactb_Ventas,"
        Sql = Sql + " ctactb_Canc,"
        Sql = Sql + " ctactb_Devo,"
        Sql = Sql + " ctactb_DevoReFact,"
        Sql = Sql + " ctactb_TransferOri,"
        Sql = Sql + " ctactb_TransferDes,"
        Sql = Sql + " ctactb_GtiaNoReem,"
        Sql = Sql + " ctactb_GtiaReem,"
        Sql = Sql + " ctactb_Costos,"
        Sql = Sql + " ctactb_CostoRemision,"
        Sql = Sql + " ctactb_AlmRemision,"
        Sql = Sql + " ctactb_VOR,"
        Sql = Sql + " PorArticulo,"
        Sql = Sql + " Fum,          "
        Sql = Sql + " id_Usuario)   "
        Sql = Sql + " Values    (   "
        Sql = Sql + "@Empresa,   "
        Sql = Sql + "@Division,         "
        Sql = Sql + "@Depto,         "
        Sql = Sql + "@Familia,  "
        Sql = Sql + "@Articulo,  "
        Sql = Sql + "@Almacen,  "
        Sql = Sql + "@Ventas,  "
        Sql = Sql + "@Canc,  "
        Sql = Sql + "@Devo,  "
        Sql = Sql + "@DevoReFact,  "
        Sql = Sql + "@TransferOri,  "
        Sql = Sql + "@TransferDes,  "
        Sql = Sql + "@GtiaNoReem,  "
        Sql = Sql + "@GtiaReem,  "
        Sql = Sql + "@Costos,  "
        Sql = Sql + "@CostoRemision,  "
        Sql = Sql + "@AlmRemision,  "
        Sql = Sql + "@VOR,  "
        ' PorArticulo is written into the statement as a literal 1 or 0, taken from the
        ' chkPorArtiE box, rather than bound as a parameter.
        If Me.chkPorArtiE.Checked Then
            Sql = Sql + "1,"
        Else
            Sql = Sql + "0,"
        End If
        ' Fum is stamped with the workstation's clock as a quoted yyyy/MM/dd HH:mm:ss literal, not
        ' with the server's time.
        Sql = Sql + "'" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "', "
        Sql = Sql + "@Usuario)            "
        ' The command is executed without opening a connection here, so Glb_cnnServer must return
        ' one that is already open; a closed connection raises an error that is caught at
        ' ErrFunction.
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer())
        ' Every value is trimmed before binding, and AddWithValue infers the type from the .NET
        ' String, so all of them are sent as text. The key comes from the capture boxes and the
        ' global company, not from the grid selection.
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Division", Trim(Me.txtDiv.Text))
        Cmd.Parameters.AddWithValue("@Depto", Trim(Me.txtDep.Text))
        Cmd.Parameters.AddWithValue("@Familia", Trim(Me.txtFam.Text))
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Me.txt_Articulo.Text))
        Cmd.Parameters.AddWithValue("@Almacen", Trim(Me.Txt_Almacen.Text))
        Cmd.Parameters.AddWithValue("@Ventas", Trim(Me.Txt_Ventas.Text))
        Cmd.Parameters.AddWithValue("@Canc", Trim(Me.Txt_Canc.Text))
        Cmd.Parameters.AddWithValue("@Devo", Trim(Me.txt_Devo.Text))
        Cmd.Parameters.AddWithValue("@DevoReFact", Trim(Me.txt_DevoRefact.Text))
        Cmd.Parameters.AddWithValue("@TransferOri", Trim(Me.txt_TransferOri.Text))
        Cmd.Parameters.AddWithValue("@TransferDes", Trim(Me.txt_TransferDes.Text))
        Cmd.Parameters.AddWithValue("@GtiaNoReem", Trim(Me.txt_GtiaNoReem.Text))
        Cmd.Parameters.AddWithValue("@GtiaReem", Trim(Me.txt_GtiaReem.Text))
        Cmd.Parameters.AddWithValue("@Costos", Trim(Me.txt_Costos.Text))
        Cmd.Parameters.AddWithValue("@CostoRemision", Trim(Me.txt_CostoRemision.Text))
        Cmd.Parameters.AddWithValue("@AlmRemision", Trim(Me.txt_AlmRemision.Text))
        Cmd.Parameters.AddWithValue("@VOR", Trim(Me.txt_VOR.Text))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        ' Success rests only on no exception being raised; the affected-row count stored in
        ' EntroOK is not inspected.
        Dim EntroOK = Cmd.ExecuteNonQuery
        ' Return True exits before the label, so the handler code below runs only after an error.
        Return True
ErrFunction:
        InsertaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( InsertaAfeContable )")
    End Function

    ''' <summary>
    ''' Updates the row whose full five-part key matches the capture boxes, rewriting every account
    ''' column plus PorArticulo, Fum and id_Usuario. The key columns are never changed, so a row
    ''' stored under an older classification is not found by this statement.
    ''' </summary>
    Private Function ModificaAfeContable() As Boolean
        On Error GoTo ErrFunction
        Dim Sql As String = ""

        'Modifica el Registro de Afectacion Contable:
        Sql = ""
        Sql = Sql + " Update AfContable_Almacen     "
        Sql = Sql + " Set "
        Sql = Sql + "ctactb_Almacen = @Almacen,  "
        Sql = Sql + "ctactb_Ventas = @Ventas,  "
        Sql = Sql + "ctactb_Canc = @Canc,  "
        Sql = Sql + "ctactb_Devo = @Devo,  "
        Sql = Sql + "ctactb_DevoReFact =@DevoReFact,  "
        Sql = Sql + "ctactb_TransferOri =@TransferOri,  "
        Sql = Sql + "ctactb_TransferDes = @TransferDes,  "
        Sql = Sql + "ctactb_GtiaNoReem = @GtiaNoReem,  "
        Sql = Sql + "ctactb_GtiaReem = @GtiaReem,  "
        Sql = Sql + "ctactb_Costos =@Costos,  "
        Sql = Sql + "ctactb_CostoRemision =@CostoRemision,  "
        Sql = Sql + "ctactb_AlmRemision =@AlmRemision,  "
        Sql = Sql + "ctactb_VOR =@VOR,  "
        ' PorArticulo comes from the chkPorArticulo box and is inlined as a literal 1 or 0.
        If Me.chkPorArticulo.Checked Then
            Sql = Sql + "PorArticulo =1,"
        Else
            Sql = Sql + "PorArticulo=0,"
        End If
        Sql = Sql + " Fum         = '" & Format(Date.Now, "yyyy/MM/dd HH:mm:ss") & "',"
        Sql = Sql + " id_Usuario  = @Usuario"
        Sql = Sql + " Where id_empresa = @Empresa"
        Sql = Sql + " And Division= @Division"
        Sql = Sql + " And Depto = @Depto"
        Sql = Sql + " And Familia = @Familia"
        Sql = Sql + " And Articulo = @Articulo"
        ' SqlClient binds parameters by name, so the order of the Add calls below does not have to
        ' follow their order in the statement.
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer())
        Cmd.Parameters.AddWithValue("@Almacen", Trim(Me.Txt_Almacen.Text))
        Cmd.Parameters.AddWithValue("@Ventas", Trim(Me.Txt_Ventas.Text))
        Cmd.Parameters.AddWithValue("@Canc", Trim(Me.Txt_Canc.Text))
        Cmd.Parameters.AddWithValue("@Devo", Trim(Me.txt_Devo.Text))
        Cmd.Parameters.AddWithValue("@DevoReFact", Trim(Me.txt_DevoRefact.Text))
        Cmd.Parameters.AddWithValue("@TransferOri", Trim(Me.txt_TransferOri.Text))
        Cmd.Parameters.AddWithValue("@TransferDes", Trim(Me.txt_TransferDes.Text))
        Cmd.Parameters.AddWithValue("@GtiaNoReem", Trim(Me.txt_GtiaNoReem.Text))
        Cmd.Parameters.AddWithValue("@GtiaReem", Trim(Me.txt_GtiaReem.Text))
        Cmd.Parameters.AddWithValue("@Costos", Trim(Me.txt_Costos.Text))
        Cmd.Parameters.AddWithValue("@CostoRemision", Trim(Me.txt_CostoRemision.Text))
        Cmd.Parameters.AddWithValue("@AlmRemision", Trim(Me.txt_AlmRemision.Text))
        Cmd.Parameters.AddWithValue("@VOR", Trim(Me.txt_VOR.Text))
        Cmd.Parameters.AddWithValue("@Usuario", Trim(Glb_Usuario))
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Division", Trim(Me.txtDiv.Text))
        Cmd.Parameters.AddWithValue("@Depto", Trim(Me.txtDep.Text))
        Cmd.Parameters.AddWithValue("@Familia", Trim(Me.txtFam.Text))
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Me.txt_Articulo.Text))
        ' ExecuteNonQuery returns how many rows the UPDATE touched; zero means no row has this
        ' exact company, Division, Depto, Familia and Articulo.
        Dim RegistrosAfectados As Integer = Cmd.ExecuteNonQuery

        'Si no se actualizo ningun renglon, no mostramos el mensaje generico: es un caso
        'grave (articulo sin registro de afectacion con esa Division/Depto/Familia).
        If RegistrosAfectados <= 0 Then
            Dim MsgNoG As String = "No se actualizo ningun renglon." + vbCrLf + vbCrLf
            MsgNoG = MsgNoG + "La afectacion de este articulo esta guardada con una " +
                              "Division/Depto/Familia distinta a la que hoy tiene el " +
                              "articulo en el catalogo de almacen." + vbCrLf + vbCrLf
            MsgNoG = MsgNoG + "Articulo: " & Trim(Me.txt_Articulo.Text) & vbCrLf
            MsgNoG = MsgNoG + "Clasificacion del articulo: " & Trim(Me.txtDiv.Text) &
                              " / " & Trim(Me.txtDep.Text) &
                              " / " & Trim(Me.txtFam.Text) & vbCrLf + vbCrLf
            MsgNoG = MsgNoG + "Reportalo a Sistemas para alinear la clasificacion. " +
                              "NO lo captures de nuevo: quedarian dos afectaciones del " +
                              "mismo articulo y el sistema ya no podria generar la " +
                              "poliza de almacen."
            MsgBox(MsgNoG, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly,
                   "Afectacion Contable Almacen ( no se localizo el renglon )")
            Exit Function
        End If
        Return True
ErrFunction:
        ModificaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error ( ModificaAfeContable )")
    End Function

    ''' <summary>
    ''' Removes the single row keyed by the global company and the Division, Depto, Familia and
    ''' Articulo currently in the capture boxes.
    ''' </summary>
    Private Function EliminaAfeContable() As Boolean
        On Error GoTo ErrFunction
        Dim Sql As String = ""

        Sql = ""
        Sql = Sql + " Delete AfContable_Almacen "
        Sql = Sql + " Where id_empresa = @Empresa"
        Sql = Sql + " And Division= @Division"
        Sql = Sql + " And Depto = @Depto"
        Sql = Sql + " And Familia = @Familia"
        Sql = Sql + " And Articulo = @Articulo"
        Dim Cmd As New SqlCommand(Sql, Glb_cnnServer())
        Cmd.Parameters.AddWithValue("@Empresa", Trim(Glb_Id_Empresa))
        Cmd.Parameters.AddWithValue("@Division", Trim(Me.txtDiv.Text))
        Cmd.Parameters.AddWithValue("@Depto", Trim(Me.txtDep.Text))
        Cmd.Parameters.AddWithValue("@Familia", Trim(Me.txtFam.Text))
        Cmd.Parameters.AddWithValue("@Articulo", Trim(Me.txt_Articulo.Text))
        ' The count of deleted rows decides the result; zero shows a warning and exits with the
        ' default False, so the caller does not reset the form.
        Dim RegistrosEliminados As Integer = Cmd.ExecuteNonQuery

        'Mismo criterio que en modificar: no mostramos OK si no borro ningun registro.
        If RegistrosEliminados <= 0 Then
            MsgBox("No se elimino ningun renglon: no existe una afectacion con esa " +
                   "Division/Depto/Familia y Articulo. Reportalo a Sistemas.",
                   MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Afectacion Contable Almacen")
            Exit Function
        End If
        Return True
ErrFunction:
        EliminaAfeContable = False
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, "Error ( EliminaAfeContable )")
    End Function

    'Verifica si el articulo ya tiene afectacion contable capturada pero con OTRA clasificacion
    '(Division/Depto/Familia). Se usa para evitar capturar DOS afectaciones del mismo articulo.
    'Devuelve un string vacio "" si no hay conflicto; si lo hay, devuelve "Division / Depto /
    'Familia" de la afectacion existente.
    Private Function AfeContableDelArticuloEnOtraEstructura(Empresa As String, sArt As String, sDiv As String, sDep As String, sFam As String) As String
        On Error GoTo ErrFunction
        Dim Sql As String = ""

        Sql = ""
        ' Builds the stored classification as one display string. Coalesce turns NULL parts into
        ' empty text so the concatenation never yields NULL, and RTrim drops trailing padding. Top
        ' 1 reports just one conflicting row even if several exist.
        Sql = Sql + " Select Top 1 RTrim(Coalesce(Division,'')) + ' / ' + RTrim(Coalesce(Depto,'')) + ' / ' + RTrim(Coalesce(Familia,'')) "
        Sql = Sql + " From AfContable_Almacen "
        Sql = Sql + " Where Id_empresa = @Empresa"
        Sql = Sql + " And Articulo = @Articulo"
        ' A row conflicts when any of the three parts differs. Example: stored 10/20/30 against
        ' current 10/20/31 differs in Familia, so the result is "10 / 20 / 30"; current 10/20/30
        ' matches all three and returns nothing. NULL stored parts compare as empty, so a NULL
        ' Depto against an empty current Depto is no conflict.
        Sql = Sql + " And ( Coalesce(Division,'') <> @Division"
        Sql = Sql + "    Or Coalesce(Depto,'') <> @Depto"
        Sql = Sql + "    Or Coalesce(Familia,'') <> @Familia )"
        Dim xSQL As SqlCommand = New SqlCommand(Sql, Glb_cnnServer())
        xSQL.Parameters.AddWithValue("@Empresa", Trim(Empresa))
        xSQL.Parameters.AddWithValue("@Articulo", Trim(sArt))
        xSQL.Parameters.AddWithValue("@Division", Trim(sDiv))
        xSQL.Parameters.AddWithValue("@Depto", Trim(sDep))
        xSQL.Parameters.AddWithValue("@Familia", Trim(sFam))
        ' ExecuteScalar gives Nothing when no row qualifies; the IsDBNull check covers a NULL
        ' first column.
        Dim Existe = xSQL.ExecuteScalar

        If IsNothing(Existe) OrElse IsDBNull(Existe) Then
            Return ""
        End If
        Return Trim(Existe)
' Any error also returns "", which the caller reads as no conflict, so the insert goes on.
ErrFunction:
        Return ""
    End Function
    ''''''/////////////////////////////////////////////////////////////////////////////////////////////////////////////EVENTOS

    Private Sub frmAbcAfeContableAlmacen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VOficina.btnMostrar(CmdRefrescar)

        'Formatea el Grid
        FormateaGrid()

        'Llena el Combo de Divisiones, Deptos y Familias
        CargaDivisiones(Me.CboDivisionConsulta, True)
        CargaDepartamentos(Me.CboDeptoConsulta, "", True)
        CargaFamilias(Me.CboFamiliaConsulta, Me.CboDivisionConsulta.SelectedValue, Me.CboDeptoConsulta.SelectedValue, True)


        ' Only a profile type of INCLUYENTE, compared after trimming and upper-casing, hands the
        ' Modify, Consult and Delete buttons to EvaluarAcciones; for other profiles the buttons
        ' are left as they are.
        If UCase(Trim(Glb_TipoPerfil)) = "INCLUYENTE" Then
            VOficina.EvaluarAcciones(Me.Name, Nothing, Me.CmdModificar, Me.CmdConsultar, Me.CmdEliminar)
        End If

    End Sub

    Private Sub CmdModificar_Click(sender As Object, e As EventArgs) Handles CmdModificar.Click
        'Si no hay registros, entonces sale de la funcion
        If Me.Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation + vbOKOnly, "Celda Invalida")
            Exit Sub
        End If

        Call Reset()
        AccionAfeContables = 2
        ' The selected row's key is copied into shared form fields before TraerDatosAfContable
        ' runs. ToString fails on a cell whose Value is Nothing and CInt fails on a DBNull
        ' ColPorArt cell, and this handler has no error trap.
        Empresa = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        sDiv = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
        sDep = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        sFam = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
        sArt = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        iPorArt = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColPorArt").Value)

        ' On a successful load the capture controls are enabled for editing and the capture tab is
        ' shown; on failure the user stays on the query tab with the action code already set to 2.
        If TraerDatosAfContable() Then
            Call TraerCtasCliTipoDoctos()
            Call ActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Exit Sub
        Else
            MsgBox("El Registro Seleccionado No Se Localizo, Refresca Datos e Intenta de Nuevo", vbCritical + vbOKOnly, "Informacion no Localizada")
        End If
    End Sub

    Private Sub CmdConsultar_Click(sender As Object, e As EventArgs) Handles CmdConsultar.Click
        'Si no hay registros, entonces sale de la funcion
        If Me.Grid.Rows.Count <= 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation + vbOKOnly, "Celda Invalida")
            Exit Sub
        End If

        AccionAfeContables = 3
        Empresa = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        sDiv = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
        sDep = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        sFam = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
        sArt = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        iPorArt = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColPorArt").Value)

        If TraerDatosAfContable() Then
            Call TraerCtasCliTipoDoctos()
            ' Consult loads the same data as Modify but disables the controls, so Accept in case 3
            ' only returns to the query tab.
            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Exit Sub
        Else
            MsgBox("La Serie Contable Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", vbCritical + vbOKOnly, "Serie no Localizada")
        End If
    End Sub

    Private Sub CmdEliminar_Click(sender As Object, e As EventArgs) Handles CmdEliminar.Click
        'Si no hay registros, entonces sale de la funcion
        If Me.Grid.Rows.Count < 1 Then
            MsgBox("Selecciona Una Celda Valida e Intenta de Nuevo La Funcion", vbInformation + vbOKOnly, "Celda Invalida")
            Exit Sub
        End If

        AccionAfeContables = 4
        Empresa = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColEmpresa").Value.ToString
        sDiv = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDivision").Value.ToString
        sDep = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColDepto").Value.ToString
        sFam = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColFamilia").Value.ToString
        sArt = Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColArticulo").Value.ToString
        iPorArt = CInt(Me.Grid.Rows(Me.Grid.CurrentCell.RowIndex).Cells("ColPorArt").Value)

        ' Delete shows the record read-only and skips TraerCtasCliTipoDoctos; the DELETE itself
        ' runs only after Accept and a Yes confirmation.
        If TraerDatosAfContable() Then
            Call DesActivaControles()
            Call ActivaOpciones()
            Call DesActivaAcciones()
            SSTab.SelectedTab = TabCaptura
            Exit Sub
        Else
            MsgBox("La Afectacion Seleccionada No Se Localizo, Refresca Los Datos e Intenta de Nuevo", vbCritical + vbOKOnly, "Serie no Localizada")
        End If
    End Sub

    Private Sub CmdAceptar_Click(sender As Object, e As EventArgs) Handles CmdAceptar.Click
        'Si esta intentando insertar, pero ya existe...
        If (AccionAfeContables = 1) Or (AccionAfeContables = 2) Then
            If VOficina.ExisteAfeContable_Almacen(Trim(Glb_Id_Empresa), Trim(Me.txtDiv.Text), Trim(Me.txtDep.Text), Trim(Me.txtFam.Text), Trim(Me.txt_Articulo.Text)) >= 1 Then
                AccionAfeContables = 2
            Else
                AccionAfeContables = 1
            End If
        End If

        Select Case AccionAfeContables
            Case 1 'Inserta Nueva Afect contable
                'Antes de insertar validamos que el articulo NO tenga ya una afectacion
                'capturada con otra clasificacion (Division/Depto/Familia). Si dejamos
                'capturar la nueva, tendriamos 2 renglones para el mismo articulo y la
                'poliza ya no saldria bien.
                If Len(Trim(Me.txt_Articulo.Text)) > 0 Then
                    Dim SqlConfl As String = AfeContableDelArticuloEnOtraEstructura(Trim(Glb_Id_Empresa), Trim(Me.txt_Articulo.Text), Trim(Me.txtDiv.Text), Trim(Me.txtDep.Text), Trim(Me.txtFam.Text))
                    ' A non-empty result holds the existing classification, which is shown beside
                    ' the current one before leaving without saving.
                    If Len(SqlConfl) > 0 Then
                        Dim Msg As String = "Este articulo YA tiene una afectacion contable capturada, " +
                                            "pero con otra clasificacion:" + vbCrLf + vbCrLf
                        Msg = Msg + "     Afectacion existente             : " & SqlConfl & vbCrLf
                        Msg = Msg + "     Clasificacion actual del articulo : " & Trim(Me.txtDiv.Text) & " / " & Trim(Me.txtDep.Text) & " / " & Trim(Me.txtFam.Text) & vbCrLf + vbCrLf
                        Msg = Msg + "Si la capturas de nuevo quedarian DOS afectaciones del mismo articulo " +
                                    "y el sistema ya no podria generar la poliza de almacen." + vbCrLf + vbCrLf
                        Msg = Msg + "Reporta el articulo a Sistemas para alinear la clasificacion."
                        MsgBox(Msg, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Afectacion Duplicada ( no se guardo )")
                        Exit Sub
                    End If
                End If
                ' On success the grid is refreshed at once; on failure InsertaAfeContable has
                ' already shown the error and the capture tab stays open with its data.
                If InsertaAfeContable() Then
                    MsgBox("El Registro Se Inserto Correctamente", vbInformation + vbOKOnly, "Afectacion Contable Almacen")
                    Reset()
                    Me.SSTab.SelectedTab = TabConsulta
                    Call ActivaAcciones()
                    Call DesActivaOpciones()
                    'Refrescamos de una vez para que la nueva afectacion se vea sin escribir filtro.
                    Call RellenaGrid()
                End If
            Case 2 'Modificar
                ' After a confirmed modify the grid is refreshed whether or not the update found a
                ' row, while Reset and the return to the query tab happen only when it returns
                ' True.
                If MsgBox("Modificar La Afectacion Contable  ?", vbYesNo + vbQuestion, "Confirmar") = vbYes Then
                    If ModificaAfeContable() Then
                        Reset()
                        Me.SSTab.SelectedTab = TabConsulta
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                    Call RellenaGrid()
                End If
            ' Consult has nothing to save, so Accept just closes the capture view.
            Case 3 'Consulta
                Call Reset()
                Me.SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()
            Case 4 'Eliminar
                ' As with modify, the grid is refreshed after any confirmed delete, and the form
                ' resets only when a row was actually removed.
                If MsgBox("Deseas Eliminar la Afectacion Contable ?", vbYesNo + vbQuestion, "Confirmar") = vbYes Then
                    If EliminaAfeContable() Then
                        Reset()
                        Me.SSTab.SelectedTab = TabConsulta
                        Call ActivaAcciones()
                        Call DesActivaOpciones()
                    End If
                    Call RellenaGrid()
                End If
        End Select
        ' The window title goes back to the application's product name after every Accept,
        ' whichever branch ran.
        Me.Text = My.Application.Info.ProductName
    End Sub

    Private Sub CmdCancela_MouseEnter(sender As Object, e As EventArgs) Handles CmdCancela.MouseEnter
        ' BtnCancelar is True while the pointer is over Cancel or Exit and False once it leaves;
        ' the MouseHover handlers set the same value again.
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseHover(sender As Object, e As EventArgs) Handles CmdCancela.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdCancela_MouseLeave(sender As Object, e As EventArgs) Handles CmdCancela.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdSalir_MouseEnter(sender As Object, e As EventArgs) Handles CmdSalir.MouseEnter
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseHover(sender As Object, e As EventArgs) Handles CmdSalir.MouseHover
        BtnCancelar = True
    End Sub

    Private Sub CmdSalir_MouseLeave(sender As Object, e As EventArgs) Handles CmdSalir.MouseLeave
        BtnCancelar = False
    End Sub

    Private Sub CmdCancela_Click(sender As Object, e As EventArgs) Handles CmdCancela.Click
        ' Codes 1, 2 and 4 through 7 announce the cancellation before resetting; code 3 resets
        ' silently. Any other code only switches the tab, through the assignment after the Select.
        Select Case AccionAfeContables
            Case 1, 2, 4, 5, 6, 7
                MsgBox("Accion Cancelada", vbExclamation + vbOKOnly, "Cancelar")
                Call Reset()
                Me.SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()
            Case 3
                Call Reset()
                Me.SSTab.SelectedTab = TabConsulta
                Call ActivaAcciones()
                Call DesActivaOpciones()
                Call DesActivaControles()
        End Select
        Me.SSTab.SelectedTab = TabConsulta
    End Sub

    Private Sub frmAbcAfeContable_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Errors raised while resizing are ignored by On Error Resume Next.
        On Error Resume Next
        ' Heights derive from the form downward, each level losing a fixed 40: for example, form
        ' 600 with FrameOpciones 80 gives SSTab 480, and with FrameConsultas 100 the grid gets
        ' 340.
        Me.SSTab.Height = Me.Height - Me.FrameOpciones.Height - 40
        Me.Grid.Height = Me.SSTab.Height - Me.FrameConsultas.Height - 40
    End Sub

    Private Sub CmdRefrescar_Click(sender As Object, e As EventArgs) Handles CmdRefrescar.Click
        Call RellenaGrid()
    End Sub

    Private Sub CmdSalir_Click(sender As Object, e As EventArgs) Handles CmdSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns "" for an account that exists, is afectable (Afe "SI") and is not dropped (Baja
    ''' "NO"); "No Existe" when DatosCuentaCtb returns False; otherwise a message. For a blank
    ''' account, one containing "@", or an action other than 1 or 2, nothing is assigned and the
    ''' String default Nothing is returned.
    ''' </summary>
    Public Function ValidaCuenta(sCuenta As Object) As String
        'Comprueba si existe la cuenta y es un nivel afectable
        If Trim(sCuenta) <> "" Then
            ' AccionAfeContables is trimmed into text and compared with 1 and 2, which VB converts
            ' numerically, so validation only happens while inserting or modifying.
            If (Trim(AccionAfeContables) = 1) Or (Trim(AccionAfeContables) = 2) Then
                If (InStr(Trim(sCuenta), "@", vbTextCompare) < 1) And (Trim(sCuenta) <> "") Then
                    If Trim(sCuenta) <> "" Then
                        If VOficina.DatosCuentaCtb(Trim(Glb_Id_Empresa), Trim(sCuenta)) = True Then
                            ValidaCuenta = NomCuenta
                            Afe = Afe
                            Baja = Baja
                        Else
                            ValidaCuenta = "No Existe"
                            Exit Function

                        End If

                        ' Afe is checked first, so an account that is both non-afectable and
                        ' dropped reports only the afectable message. NomCuenta, assigned above,
                        ' is always replaced by one of these three results.
                        If Trim(Afe) <> "SI" Then
                            ValidaCuenta = "La cuenta digitada, no es un nivel afectable"
                        ElseIf Trim(Baja) <> "NO" Then
                            ValidaCuenta = "La cuenta digitada se encuentra dada de baja (logica)"
                        Else
                            ValidaCuenta = ""
                        End If
                    End If
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Validates the warehouse end-account box Txt_Almacen_Fin when it loses focus; the handlers
    ''' below do the same for the other end-account boxes.
    ''' </summary>
    Private Sub Txt_Almacen_LostFocus(sender As Object, e As EventArgs) Handles Txt_Almacen_Fin.LostFocus
        Call ValidaCuenta(Me.Txt_Almacen_Fin.Text)
    End Sub

    Private Sub Txt_Ventas_LostFocus(sender As Object, e As EventArgs) Handles Txt_Ventas_Fin.LostFocus
        Call ValidaCuenta(Me.Txt_Ventas_Fin.Text)
    End Sub

    Private Sub Txt_Canc_LostFocus(sender As Object, e As EventArgs) Handles Txt_Canc_Fin.LostFocus
        Call ValidaCuenta(Me.Txt_Canc_Fin.Text)
    End Sub

    Private Sub txt_Devo_LostFocus(sender As Object, e As EventArgs) Handles txt_Devo_Fin.LostFocus
        Call ValidaCuenta(Me.txt_Devo_Fin.Text)
    End Sub

    Private Sub txt_DevoRefact_LostFocus(sender As Object, e As EventArgs) Handles txt_DevoRefact_Fin.LostFocus
        Call ValidaCuenta(Me.txt_DevoRefact_Fin.Text)
    End Sub

    Private Sub txt_TransferOri_LostFocus(sender As Object, e As EventArgs) Handles txt_TransferOri_Fin.LostFocus
        Call ValidaCuenta(Me.txt_TransferOri_Fin.Text)
    End Sub

    Private Sub txt_TransferDes_LostFocus(sender As Object, e As EventArgs) Handles txt_TransferDes_Fin.LostFocus
        Call ValidaCuenta(Me.txt_TransferDes_Fin.Text)
    End Sub

    Private Sub txt_GtiaNoReem_LostFocus(sender As Object, e As EventArgs) Handles txt_GtiaNoReem_Fin.LostFocus
        Call ValidaCuenta(Me.txt_GtiaNoReem_Fin.Text)
    End Sub

    Private Sub txt_GtiaReem_LostFocus(sender As Object, e As EventArgs) Handles txt_GtiaReem_Fin.LostFocus
        Call ValidaCuenta(Me.txt_GtiaReem_Fin.Text)
    End Sub

    Private Sub txt_Costos_LostFocus(sender As Object, e As EventArgs) Handles txt_Costos_Fin.LostFocus
        Call ValidaCuenta(Me.txt_Costos_Fin.Text)
    End Sub

    Private Sub Grid_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles Grid.CellContentClick

    End Sub

    Private Sub chkPorArtiE_CheckedChanged(sender As Object, e As EventArgs) Handles chkPorArtiE.CheckedChanged

        ' solo aplica si checkbox y no tiene registros en nivel inferior la cuenta
        If (AccionAfeContables = 1) Or (AccionAfeContables = 2) Then
            If chkPorArtiE.Checked = False Then
                If Me.ValidaAfContableNivelInferior() = True Then
                    MsgBox("No es posible quitar la afectacion por Articulo ya que ahi configurados registros de nuvel inferior")
                    chkPorArtiE.Checked = True
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Copying the start account into Txt_Almacen_Ini also fires its TextChanged handler, which
    ''' writes the same value into the cost and transfer start boxes a second time;
    ''' txt_AlmRemision_Ini is assigned twice with the same text.
    ''' </summary>
    Private Sub txtCtaini_TextChanged(sender As Object, e As EventArgs) Handles txtCtaini.TextChanged
        Dim sCuenta As String = ""
        sCuenta = Me.txtCtaini.Text
        Me.Txt_Almacen_Ini.Text = sCuenta
        Me.txt_AlmRemision_Ini.Text = sCuenta
        Me.txt_Costos_Ini.Text = sCuenta
        Me.txt_CostoRemision_Ini.Text = sCuenta
        Me.txt_TransferOri_Ini.Text = sCuenta
        Me.txt_TransferDes_Ini.Text = sCuenta
        Me.txt_AlmRemision_Ini.Text = sCuenta

    End Sub

    Private Sub txtCtaFin_TextChanged(sender As Object, e As EventArgs) Handles txtCtaFin.TextChanged
        Dim sCuenta As String = ""
        sCuenta = Me.txtCtaFin.Text
        Me.Txt_Almacen_Fin.Text = sCuenta
        Me.txt_AlmRemision.Text = sCuenta
        Me.txt_Costos_Fin.Text = sCuenta
        Me.txt_CostoRemision_Fin.Text = sCuenta
        Me.txt_GtiaNoReem_Fin.Text = sCuenta
        Me.txt_GtiaReem_Fin.Text = sCuenta
        Me.Txt_Ventas_Fin.Text = sCuenta
        Me.Txt_Canc_Fin.Text = sCuenta
        Me.txt_Devo_Fin.Text = sCuenta
        Me.txt_DevoRefact_Fin.Text = sCuenta
        Me.txt_TransferOri_Fin.Text = sCuenta
        Me.txt_TransferDes_Fin.Text = sCuenta
        Me.txt_VOR_Fin.Text = sCuenta
    End Sub

    ''' <summary>
    ''' The warehouse start account propagates to the cost, cost-on-remission and both transfer
    ''' start boxes, so those follow Txt_Almacen_Ini unless edited afterwards.
    ''' </summary>
    Private Sub Txt_Almacen_Ini_TextChanged(sender As Object, e As EventArgs) Handles Txt_Almacen_Ini.TextChanged

        Dim sCuenta As String = ""

        sCuenta = Me.Txt_Almacen_Ini.Text

        Me.txt_Costos_Ini.Text = sCuenta
        Me.txt_CostoRemision_Ini.Text = sCuenta
        Me.txt_TransferOri_Ini.Text = sCuenta
        Me.txt_TransferDes_Ini.Text = sCuenta
    End Sub

    ''' <summary>
    ''' Same cascade for end accounts: a change to Txt_Almacen_Fin overwrites the cost,
    ''' cost-on-remission and both transfer end boxes, including any value typed there earlier.
    ''' </summary>
    Private Sub Txt_Almacen_TextChanged(sender As Object, e As EventArgs) Handles Txt_Almacen_Fin.TextChanged
        Dim sCuenta As String = ""
        sCuenta = Me.Txt_Almacen_Fin.Text

        Me.txt_Costos_Fin.Text = sCuenta
        Me.txt_CostoRemision_Fin.Text = sCuenta
        Me.txt_TransferOri_Fin.Text = sCuenta
        Me.txt_TransferDes_Fin.Text = sCuenta
    End Sub
End Class
