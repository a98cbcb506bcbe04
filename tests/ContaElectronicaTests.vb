Imports elraVia

'Electronic accounting (CONTA ELECTRONICA) of company 01 (RFC EDE010101AB1): the SAT chart of
'accounts XML of November, the trial balance XML of March 2034 (entry B9E-01, accounts 9B..), CFDI
'files made here (folder /tmp/elravia-x-xml) organised, listed (by issuer, by concept line) and linked
'to a posted entry of series X9E, entries of series X9R listed with the total of their linked CFDI,
'and a malformed file that is reported and not stored.
<TestFixture>
Public Class ContaElectronicaTests
    Inherits PolizasBase

    ''' <summary>
    ''' All seven UUIDs below start with 9E000000, the prefix that Iniciar matches with Like
    ''' '9E000000%' to clear earlier runs from the CFDI and relation tables.
    ''' </summary>
    Private Const Carpeta As String = "/tmp/elravia-x-xml"
    Private ReadOnly Origen As String = IO.Path.Combine(Carpeta, "origen")
    Private ReadOnly Destino As String = IO.Path.Combine(Carpeta, "destino")
    Private Const Uuid1 As String = "9E000000-0000-0000-0000-000000000001"
    Private Const Uuid2 As String = "9E000000-0000-0000-0000-000000000002"
    Private Const Uuid3 As String = "9E000000-0000-0000-0000-000000000003"
    Private Const Uuid4 As String = "9E000000-0000-0000-0000-000000000004"
    Private Const Uuid5 As String = "9E000000-0000-0000-0000-000000000005"
    Private Const Uuid6 As String = "9E000000-0000-0000-0000-000000000006"
    Private Const Uuid7 As String = "9E000000-0000-0000-0000-000000000007"

    ''' <summary>
    ''' Each test gets a fresh company context for 01 and an emptied folder tree. Only the origin
    ''' folder is recreated here. Tests that need the destination folder beforehand create it
    ''' themselves.
    ''' </summary>
    <SetUp>
    Public Sub Iniciar()
        Preparar()
        Glb_Id_Empresa = "01"
        Glb_Rfc_Empresa = "EDE010101AB1"
        If IO.Directory.Exists(Carpeta) Then IO.Directory.Delete(Carpeta, True)
        IO.Directory.CreateDirectory(Origen)
        ' Rows go in child-first order: relations to entries, then concept lines, then CFDI
        ' headers. The folder parameters are then replaced so the organising screen reads Origen
        ' and Destino.
        Sql("Delete From Rel_PolizaComprobantes Where uuid Like '9E000000%'")
        Sql("Delete From XmlRecibidosDet Where uuid Like '9E000000%'")
        Sql("Delete From XmlRecibidos Where uuid Like '9E000000%'")
        Sql("Delete From NetParametros Where parametro Like 'RUTA_%XML_RECIBIDOS'")
        ' Tests that need the screen to propose its own folders delete these two parameters again.
        Sql("Insert Into NetParametros (parametro, valor) Values ('RUTA_DESCARGARXML_RECIBIDOS', @O), ('RUTA_ORGANIZARXML_RECIBIDOS', @D)", "@O", Origen, "@D", Destino)
    End Sub

    'A stamped CFDI 3.3 received by the company: two concept lines, subtotal 1000 plus 16% VAT.
    Private Shared Function Cfdi(ByVal Uuid As String, ByVal Folio As String) As String
        Return "<?xml version=""1.0"" encoding=""UTF-8""?>" &
            "<cfdi:Comprobante xmlns:cfdi=""http://www.sat.gob.mx/cfd/3"" xmlns:tfd=""http://www.sat.gob.mx/TimbreFiscalDigital"" Version=""3.3"" Serie=""A"" Folio=""" & Folio & """ " &
            "Fecha=""2033-03-15T10:20:30"" FormaPago=""03"" NoCertificado=""00001000000403258748"" SubTotal=""1000.00"" Moneda=""MXN"" Total=""1160.00"" TipoDeComprobante=""I"" MetodoPago=""PUE"" LugarExpedicion=""64000"">" &
            "<cfdi:Emisor Rfc=""AAA010101AAA"" Nombre=""PROVEEDOR 9E"" RegimenFiscal=""601""/><cfdi:Receptor Rfc=""EDE010101AB1"" Nombre=""EMPRESA DEMO"" UsoCFDI=""G03""/>" &
            "<cfdi:Conceptos><cfdi:Concepto ClaveProdServ=""01010101"" NoIdentificacion=""P1"" Cantidad=""2"" ClaveUnidad=""H87"" Unidad=""PZA"" Descripcion=""TORNILLO"" ValorUnitario=""250.00"" Importe=""500.00""/>" &
            "<cfdi:Concepto ClaveProdServ=""01010101"" Cantidad=""1"" ClaveUnidad=""E48"" Descripcion=""SERVICIO"" ValorUnitario=""500.00"" Importe=""500.00""/></cfdi:Conceptos>" &
            "<cfdi:Impuestos TotalImpuestosTrasladados=""160.00""/><cfdi:Complemento><tfd:TimbreFiscalDigital Version=""1.1"" UUID=""" & Uuid & """ " &
            "FechaTimbrado=""2033-03-15T10:21:00"" RfcProvCertif=""SAT970701NN3"" SelloCFD=""ABC"" NoCertificadoSAT=""00001000000403258749"" SelloSAT=""XYZ""/></cfdi:Complemento></cfdi:Comprobante>"
    End Function

    'Runs frmXmlOrganizacionMasiva over the received files of the origin folder.
    Private Sub Organiza()
        Dim F As New frmXmlOrganizacionMasiva
        F.Show()
        Assert.AreEqual(Origen, F.TxtDirectorioOrigenRecibidos.Text)
        Evento(F, "BtnCargarArchivosXml_Click")
        Evento(F, "BtnValidarArchivosXml_Click_1")
        F.Close()
    End Sub

    <Test>
    Public Sub ElCatalogoXmlDeNoviembreSaleConSuMesYUnaCtasPorCuenta()
        ' Two SAT codes and three accounts are set up: 9X01 at level 1, 9X01.01 at level 2 and
        ' 9X01.01.01 at level 3. With level 2 chosen, the third account must be left out of the
        ' XML.
        Sql("Delete From CuentasCtbSAT Where cuenta Like 'T9E%'")
        Sql("Insert Into CuentasCtbSAT (cuenta, nivel, nombre) Values ('T9E.01', 1, 'CAJA SAT'), ('T9E.02', 2, 'CAJA SAT 2')")
        Sql("Delete From CuentasCtb Where id_empresa = '01' And id_cuentactb Like '9X01%'")
        Sql("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, naturaleza, codigosat) Values " &
            "('01', '9X01', '9X01', 'CAJA 9X', 1, 'DEUDORA', 'T9E.01'), ('01', '9X01.01', '9X01', 'CAJA CHICA 9X', 2, 'DEUDORA', 'T9E.02'), " &
            "('01', '9X01.01.01', '9X01', 'FONDO 9X', 3, 'DEUDORA', 'T9E.02')")
        ' The expected count is taken from the database, not fixed. The catalogue also covers
        ' company 01's other accounts that are at level 1 or 2, have a known SAT code and are not
        ' the XXXX.XX.XXX.XXXX row.
        Dim Esperadas As Integer = CInt(Valor("Select Count(*) From CuentasCtb Where id_empresa = '01' And nivel <= 2 And id_cuentactb <> 'XXXX.XX.XXX.XXXX' And codigosat In (Select cuenta From CuentasCtbSAT)"))
        IO.Directory.CreateDirectory(Destino)

        Dim F As New frmCrearCatalogoXml
        F.Show()
        F.CboEmpresa.Text = "01"
        F.txtRfc.Text = "EDE010101AB1"
        ' Index 10 is the eleventh month: the file name ends in 11CT and the Mes attribute is
        ' "11".
        F.CboMes.SelectedIndex = 10
        F.CboNivelCatalogo.Text = "2"
        F.TxtRutaDestino.Text = Destino
        F.ChkAbrirCatalogo.Checked = False
        Clic(F, "CmdAceptar")
        F.Close()

        ' RFC, then the current year, the month and CT. The test picks no year, so the year part
        ' comes from Today.
        Dim Archivo As String = IO.Path.Combine(Destino, "EDE010101AB1" & Year(Today) & "11CT.xml")
        ' On failure the message lists every file under Carpeta, to show where the catalogue went
        ' instead.
        Assert.IsTrue(IO.File.Exists(Archivo), String.Join(" | ", IO.Directory.GetFiles(Carpeta, "*", IO.SearchOption.AllDirectories)))
        Dim Ns As XNamespace = "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/CatalogoCuentas"
        Dim Raiz As XElement = XDocument.Load(Archivo).Root
        Assert.AreEqual(Ns + "Catalogo", Raiz.Name)
        Assert.AreEqual("1.3", CStr(Raiz.@Version))
        Assert.AreEqual("11", CStr(Raiz.@Mes))
        Assert.AreEqual(CStr(Year(Today)), CStr(Raiz.@Anio))
        Dim Ctas = Raiz.Elements(Ns + "Ctas").ToList()
        Assert.AreEqual(Esperadas, Ctas.Count)
        ' Every Ctas element must carry all five of these attributes. SubCtaDe is checked only on
        ' the child account.
        Assert.IsTrue(Ctas.All(Function(c) {"CodAgrup", "NumCta", "Desc", "Nivel", "Natur"}.All(Function(a) c.Attribute(a) IsNot Nothing)))
        Dim Hija As XElement = Ctas.Single(Function(c) c.@NumCta = "9X01.01")
        ' 9X01.01 gives CodAgrup T9E.02, Nivel 2, Natur D from DEUDORA, and SubCtaDe 9X01, its
        ' id_mayor.
        Assert.AreEqual("T9E.02|2|D|9X01", Hija.@CodAgrup & "|" & Hija.@Nivel & "|" & Hija.@Natur & "|" & Hija.@SubCtaDe)
        Assert.IsFalse(Ctas.Any(Function(c) c.@NumCta = "9X01.01.01"))
    End Sub

    <Test>
    Public Sub ElCatalogoXmlTomaElRfcDeLaEmpresaElegida()
        Sql("Insert Into Empresas (id_empresa, nombre, rfc) Values ('02', 'SEGUNDA EMPRESA', 'SEM020202AB2') On Conflict Do Nothing")
        Dim F As New frmCrearCatalogoXml
        F.Show()
        F.CboEmpresa.Text = "02"
        Evento(F, "CboEmpresa_LostFocus")
        Assert.AreEqual("SEM020202AB2", F.txtRfc.Text)
        F.Close()
    End Sub

    <Test>
    Public Sub LaBalanzaXmlDelMesSaleConUnaCtasPorCuenta()
        Sql("Delete From CuentasCtbSAT Where cuenta Like 'T9E%'")
        Sql("Insert Into CuentasCtbSAT (cuenta, nivel, nombre) Values ('T9E.01', 1, 'CAJA SAT'), ('T9E.02', 1, 'PROVEEDORES SAT')")
        ' Detail tables are listed before their headers, so child rows go first. Series B9E is
        ' used only by this test.
        For Each Tabla As String In {"PolizasCapturaDet", "PolizasCaptura", "PolizasDet", "Polizas"}
            Sql("Delete From " & Tabla & " Where id_empresa = '01' And serie = 'B9E'")
        Next
        Sql("Delete From CtbSaldos Where id_empresa = '01' And id_cuentactb Like '9B%'")
        Sql("Delete From CuentasCtb Where id_empresa = '01' And id_cuentactb Like '9B%'")
        Sql("Insert Into CuentasCtb (id_empresa, id_cuentactb, id_mayor, nombre, nivel, naturaleza, codigosat) Values " &
            "('01', '9B01', '9B01', 'CAJA 9B', 1, 'DEUDORA', 'T9E.01'), ('01', '9B02', '9B02', 'PROVEEDORES 9B', 1, 'ACREEDORA', 'T9E.02')")
        ' The entry is in period 203403 and balances: 500 charged to 9B01 and 500 credited to
        ' 9B02. SP_ActualizaPoliza must post it so that CtbSaldos holds the March movement.
        Sql("Insert Into PolizasCaptura (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, concepto, usuario, estatus) Values ('01', '001', @F, 'B9E', 1, 'B9E-01', '203403', 'COMPRA', 'ADMIN', 'AGREGAR')", "@F", #3/10/2034#)
        Sql("Insert Into PolizasCapturaDet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb, concepto, debe, haber) Values " &
            "('01', '001', @F, 'B9E', 1, 'B9E-01', 1, '203403', '9B01', 'COMPRA', 500, 0), ('01', '001', @F, 'B9E', 1, 'B9E-01', 2, '203403', '9B02', 'COMPRA', 0, 500)", "@F", #3/10/2034#)
        Assert.IsTrue(SP_ActualizaPoliza("01", "B9E-01"))
        IO.Directory.CreateDirectory(Destino)

        Dim F As New frmBalanzaCom
        F.Show()
        F.CboEjercicioConsulta.Text = "2034"
        F.CboMesConsulta.SelectedItem = "03"
        F.CboNivelConsulta.SelectedItem = "2"
        ' Start and end account 9B limit the trial balance to this test's two accounts, so
        ' Ctas.Count is 2.
        F.TxtCuentaInicial.Text = "9B"
        F.TxtCuentaFinal.Text = "9B"
        Evento(F, "cmdRefrescar_Click")
        F.TxtRutaDestino.Text = Destino
        ' The first letter of the chosen send type goes into both the file name and the TipoEnvio
        ' attribute, so the test reads it rather than fixing it.
        Dim Tipo As String = Left(Trim(F.CboTipoBalanza.Text), 1)
        Evento(F, "BtnCatalogoAlSat_Click")
        ' For March 2034 the name is EDE010101AB1203403B, then the type letter.
        Dim Archivo As String = IO.Path.Combine(Destino, "EDE010101AB1203403B" & Tipo & ".xml")
        Assert.IsTrue(IO.File.Exists(Archivo), String.Join(" | ", Dialogos.Mensajes))
        'With the branch rows shown, the same file comes out: each account once, with its whole balance.
        Dim SinSucursales As String = IO.File.ReadAllText(Archivo)
        ' Exporting again with branches included must overwrite the file with identical text. Any
        ' duplicated or split account would change it.
        F.ChkIncluirSucursal.Checked = True
        Evento(F, "BtnCatalogoAlSat_Click")
        F.Close()
        Assert.AreEqual(SinSucursales, IO.File.ReadAllText(Archivo))

        Dim Ns As XNamespace = "http://www.sat.gob.mx/esquemas/ContabilidadE/1_3/BalanzaComprobacion"
        Dim Raiz As XElement = XDocument.Load(Archivo).Root
        Assert.AreEqual(Ns + "Balanza", Raiz.Name)
        Assert.AreEqual("1.3|EDE010101AB1|03|2034|" & Tipo, Raiz.@Version & "|" & Raiz.@RFC & "|" & Raiz.@Mes & "|" & Raiz.@Anio & "|" & Raiz.@TipoEnvio)
        ' ToDictionary throws on a repeated NumCta, so this line also checks that each account
        ' appears once.
        Dim Ctas = Raiz.Elements(Ns + "Ctas").ToDictionary(Function(c) c.@NumCta, Function(c) c.@SaldoIni & "|" & c.@Debe & "|" & c.@Haber & "|" & c.@SaldoFin)
        Assert.AreEqual(2, Ctas.Count)
        ' 9B01 starts at 0, is charged 500 and ends at 500. 9B02 is credited 500 and also ends at
        ' 500, shown as a positive balance for a credit-nature account.
        Assert.AreEqual("0.00|500.00|0.00|500.00", Ctas("9B01"))
        Assert.AreEqual("0.00|0.00|500.00|500.00", Ctas("9B02"))
    End Sub

    <Test>
    Public Sub LosCfdiSeCarganSeListanYSeRelacionanConUnaPoliza()
        ' Two CFDI that differ only in UUID and folio. Each has two concept lines and a total of
        ' 1160.
        IO.File.WriteAllText(IO.Path.Combine(Origen, "a.xml"), Cfdi(Uuid1, "101"))
        IO.File.WriteAllText(IO.Path.Combine(Origen, "b.xml"), Cfdi(Uuid2, "102"))
        Organiza()
        ' The file is expected under 20333 (the CFDI is dated March 2033), then the receiver RFC,
        ' the issuer RFC, and the UUID as file name.
        Dim Organizado As String = IO.Path.Combine(Destino, "20333", "EDE010101AB1", "AAA010101AAA", Uuid1 & ".xml")
        Assert.IsTrue(IO.File.Exists(Organizado), String.Join(" | ", Dialogos.Mensajes))
        Assert.AreEqual(2, CInt(Valor("Select Count(*) From XmlRecibidos Where uuid Like '9E000000%' And tipo = 'INGRESO' And total = 1160")))
        Assert.AreEqual(4, CInt(Valor("Select Count(*) From XmlRecibidosDet Where uuid Like '9E000000%'")))
        Assert.AreEqual(Organizado, Valor("Select rutaxml From XmlRecibidos Where uuid = @U", "@U", Uuid1))

        Dim Lista As New frmComprobantesRecibidos
        Lista.Show()
        Lista.DpFechaIni.Value = #3/1/2033#
        Lista.DpFechaFin.Value = #3/31/2033#
        Lista.txtRfcEmisor.Text = "AAA010101AAA"
        Clic(Lista, "cmdRefrescar")
        Dim Listados = Lista.Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("ColUUID").Value)).ToList()
        Lista.Close()
        ' The listing is matched as a superset because other received CFDI from the same issuer
        ' and dates may exist in the database.
        CollectionAssert.IsSubsetOf({Uuid1, Uuid2}, Listados, String.Join(" | ", Dialogos.Mensajes))

        Sql("Delete From Polizas Where id_empresa = '01' And serie = 'X9E'")
        Sql("Delete From Series Where id_empresa = '01' And serie = 'X9E'")
        ' rel_comprobante = 1 on the series lets its entries take CFDI. Entry X9E-1 totals 1160,
        ' the same as the CFDI.
        Sql("Insert Into Series (id_empresa, serie, nombre, rel_comprobante) Values ('01', 'X9E', 'COMPRAS 9E', 1)")
        Sql("Insert Into Polizas (id_empresa, fecha, serie, numero, poliza, concepto, debe, haber) Values ('01', @F, 'X9E', 1, 'X9E-1', 'COMPRA 9E', 1160, 1160)", "@F", #3/20/2033#)
        Dim Relacion As New FrmAgregaXMLaPoliza
        Relacion.txtPoliza.Text = "X9E-1"
        Relacion.Show()
        ' The same file is linked twice. The second Aceptar must be refused with a message naming
        ' X9E-1, and it must not add a second relation row.
        Relacion.txtFile.Text = Organizado
        Clic(Relacion, "CmdAceptar")
        Relacion.txtFile.Text = Organizado
        Clic(Relacion, "CmdAceptar")
        ' Two rows: the one relation plus the grid's blank new-row at the end.
        Dim Filas As Integer = Relacion.Grid.Rows.Count
        'Delete with the blank end row selected is refused and removes nothing.
        Relacion.Grid.CurrentCell = Relacion.Grid.Rows(Filas - 1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Clic(Relacion, "cmdEliminar")
        Assert.IsTrue(Dialogos.Mensajes.Any(Function(m) m.Contains("Selecciona Una Celda Valida")), String.Join(" | ", Dialogos.Mensajes))
        Relacion.Close()
        ' string_agg returns X9E-1 only if exactly one relation row exists; a duplicate would give
        ' X9E-1,X9E-1.
        Assert.AreEqual("X9E-1", Valor("Select string_agg(poliza, ',') From Rel_PolizaComprobantes Where uuid = @U", "@U", Uuid1))
        Assert.AreEqual(2, Filas)
        Assert.IsTrue(Dialogos.Mensajes.Any(Function(m) m.Contains("ya esta relacionado con la poliza X9E-1")))
    End Sub

    'With no folders stored, the screen proposes its own under the user's documents: the files left in
    'the proposed origin are stored and moved into the proposed organised folder.
    <Test>
    Public Sub LosCfdiDeLaCarpetaPropuestaSeGuardanYSeOrganizan()
        ' With the parameters gone, the screen fills both folder boxes with its own proposal,
        ' which the test reads back.
        Sql("Delete From NetParametros Where parametro Like 'RUTA_%XML_RECIBIDOS'")
        Dim F = Abrir("frmXmlOrganizacionMasiva")
        Dim Propuesta As String = C(Of TextBox)(F, "TxtDirectorioOrigenRecibidos").Text
        Dim Organizada As String = C(Of TextBox)(F, "TxtDirectorioDestinoRecibidos").Text
        ' The proposed origin path must already be all lower case.
        Assert.AreEqual(LCase(Propuesta), Propuesta)
        IO.File.WriteAllText(IO.Path.Combine(Propuesta, "a.xml"), Cfdi(Uuid1, "101"))
        IO.File.WriteAllText(IO.Path.Combine(Propuesta, "b.xml"), Cfdi(Uuid2, "102"))
        Evento(F, "BtnCargarArchivosXml_Click")
        Evento(F, "BtnValidarArchivosXml_Click_1")
        F.Close()
        Assert.AreEqual(2, CInt(Valor("Select Count(*) From XmlRecibidos Where uuid In (@A, @B)", "@A", Uuid1, "@B", Uuid2)), String.Join(" | ", Dialogos.Mensajes))
        ' After validation the proposed origin holds no files, because each one was moved into the
        ' organised tree.
        Assert.IsEmpty(IO.Directory.GetFiles(Propuesta))
        For Each Uuid As String In {Uuid1, Uuid2}
            Assert.IsTrue(IO.File.Exists(IO.Path.Combine(Organizada, "20333", "EDE010101AB1", "AAA010101AAA", Uuid & ".xml")), Organizada)
        Next
    End Sub

    'A double-click on a received invoice's Xml cell checks the file stored for it: no red mark or message
    'while the file is there, its path reported once it is gone.
    <Test>
    Public Sub ElXmlDeUnRecibidoSeBuscaEnSuRutaGuardada()
        IO.File.WriteAllText(IO.Path.Combine(Origen, "a.xml"), Cfdi(Uuid1, "101"))
        Organiza()
        ' The UUID filter narrows the grid so that row 0 is this CFDI.
        Dim F = Abrir("frmComprobantesRecibidos")
        C(Of DateTimePicker)(F, "DpFechaIni").Value = #3/1/2033#
        C(Of DateTimePicker)(F, "DpFechaFin").Value = #3/31/2033#
        C(Of TextBox)(F, "TxtFolioFiscal").Text = Uuid1
        Clic(F, "cmdRefrescar")
        ' These event args point at the ColXml cell of row 0 and are reused for both
        ' double-clicks.
        Dim Xml As New DataGridViewCellEventArgs(C(Of DataGridView)(F, "Grid").Columns("ColXml").Index, 0)
        Assert.AreNotEqual(Drawing.Color.Red, C(Of DataGridView)(F, "Grid").Rows(0).Cells(Xml.ColumnIndex).Style.BackColor)
        ' Earlier messages from organising are dropped, so only the double-click's messages are
        ' checked.
        Dialogos.Mensajes.Clear()
        Evento(F, "Grid_CellContentDoubleClick", Xml)
        Assert.IsFalse(Hubo("no existe"), String.Join(" | ", Dialogos.Mensajes))
        Dim Guardado As String = CStr(Valor("Select rutaxml From XmlRecibidos Where uuid = @U", "@U", Uuid1))
        ' The stored rutaxml is deleted. The second double-click must then report that the file is
        ' missing and give this exact path after a vbCr.
        IO.File.Delete(Guardado)
        Evento(F, "Grid_CellContentDoubleClick", Xml)
        F.Close()
        Assert.IsTrue(Hubo("no existe en la ruta especificada inicialmente." & vbCr & Guardado), String.Join(" | ", Dialogos.Mensajes))
    End Sub

    <Test>
    Public Sub UnXmlMalFormadoSeReportaYNoSeGuarda()
        Dim Malo As String = IO.Path.Combine(Origen, "malo.xml")
        ' Removing the closing Conceptos tag makes the XML malformed.
        IO.File.WriteAllText(Malo, Cfdi(Uuid3, "103").Replace("</cfdi:Conceptos>", ""))
        Organiza()
        ' Nothing is stored for the UUID, the file stays in the origin folder, no completion
        ' message appears, and exactly two messages are shown.
        Assert.AreEqual(0, CInt(Valor("Select Count(*) From XmlRecibidos Where uuid = @U", "@U", Uuid3)))
        Assert.IsTrue(IO.File.Exists(Malo))
        Assert.IsFalse(Dialogos.Mensajes.Any(Function(m) m.Contains("Se termino Correctamente")))
        Assert.AreEqual(2, Dialogos.Mensajes.Count, String.Join(" | ", Dialogos.Mensajes))
    End Sub

    <Test>
    Public Sub LasFacturasEmitidasSeListanPorEmisorYFolio()
        IO.File.WriteAllText(IO.Path.Combine(Origen, "d.xml"), Cfdi(Uuid4, "104"))
        IO.File.WriteAllText(IO.Path.Combine(Origen, "e.xml"), Cfdi(Uuid5, "105"))
        Organiza()
        Dim F = Abrir("frmFacturasEmitidas")
        C(Of DateTimePicker)(F, "DpFechaIni").Value = #3/1/2033#
        C(Of DateTimePicker)(F, "DpFechaFin").Value = #3/31/2033#
        C(Of ComboBox)(F, "cboRfcEmisorConsulta").Text = "AAA010101AAA"
        ' Issuer and folio 105 leave only Uuid5. Folio 104 has the same issuer and dates.
        C(Of TextBox)(F, "TxtFolioConsulta").Text = "105"
        Clic(F, "cmdRefrescar")
        Dim Filas = C(Of DataGridView)(F, "Grid").Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ColFolioFiscal").Value & "|" & r.Cells("ColConceptos").Value & "|" & r.Cells("ColTotal").Value).ToList()
        F.Close()
        ' ColConceptos holds 2, the number of concept lines, and the total is shown with a
        ' thousands separator.
        CollectionAssert.AreEqual({Uuid5 & "|2|1,160.00"}, Filas, String.Join(" | ", Dialogos.Mensajes))
    End Sub

    <Test>
    Public Sub ElDetalleDeLosRecibidosDaUnRenglonPorConceptoYSusTotales()
        IO.File.WriteAllText(IO.Path.Combine(Origen, "f.xml"), Cfdi(Uuid6, "106"))
        Organiza()
        Dim F = Abrir("frmXmlFacturasDet")
        C(Of DateTimePicker)(F, "DpFechaIni").Value = #3/1/2033#
        C(Of DateTimePicker)(F, "DpFechaFin").Value = #3/31/2033#
        ' Folio 106 limits the detail to Uuid6's two concept lines plus the final totals row.
        C(Of TextBox)(F, "TxtFolioConsulta").Text = "106"
        Clic(F, "cmdRefrescar")
        Dim Grid = C(Of DataGridView)(F, "Grid")
        Dim Filas = Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ColUUID").Value & "|" & r.Cells("ColXml").Value & "|" & r.Cells("ColDescripcion").Value & "|" & r.Cells("ColCantidad").Value & "|" & r.Cells("ColImporte").Value).ToList()
        ' The last grid row is the totals row, with blank UUID and Xml cells.
        Dim Totales As DataGridViewRow = Grid.Rows(Grid.Rows.Count - 1)
        Dim Sumas As String = Totales.Cells("ColSubTotal").Value & "|" & Totales.Cells("ColImpuestos").Value & "|" & Totales.Cells("ColTotal").Value & "|" & Totales.Cells("ColTotalDet").Value
        Dim Titulo As String = F.Text
        F.Close()
        ' Totals row: quantity 2 + 1 = 3 and amount 500 + 500 = 1,000.00.
        CollectionAssert.AreEqual({Uuid6 & "|Ver Xml|TORNILLO|2.00|500.00", Uuid6 & "|Ver Xml|SERVICIO|1.00|500.00", "|||3.00|1,000.00"}, Filas, String.Join(" | ", Dialogos.Mensajes))
        'The invoice's header amounts count once in the totals, not once per concept line.
        Assert.AreEqual("1,000.00|160.00|1,160.00|1,160.00", Sumas)
        StringAssert.EndsWith("RECIBIDAS (2)", Titulo)
    End Sub

    <Test>
    Public Sub LasPolizasSeListanConElTotalDeSusComprobantesYSeFiltranLasQueNoCuadran()
        Sql("Delete From Polizas Where id_empresa = '01' And serie = 'X9R'")
        Sql("Delete From Series Where id_empresa = '01' And serie = 'X9R'")
        Sql("Insert Into Series (id_empresa, serie, nombre, rel_comprobante) Values ('01', 'X9R', 'GASTOS 9E', 1)")
        ' X9R-1 totals 1160 and X9R-2 totals 500, both dated in April 2033. Only X9R-1 gets a CFDI
        ' link below, written straight into the relation table with its own total.
        Sql("Insert Into Polizas (id_empresa, fecha, serie, numero, poliza, concepto, debe, haber) Values ('01', @F, 'X9R', 1, 'X9R-1', 'GASTO 1', 1160, 1160), ('01', @F, 'X9R', 2, 'X9R-2', 'GASTO 2', 500, 500)", "@F", #4/10/2033#)
        Sql("Insert Into Rel_PolizaComprobantes (id_empresa, poliza, uuid, fecha_comprobante, total) Values ('01', 'X9R-1', @U, @F, 1160)", "@U", Uuid7, "@F", #4/9/2033#)
        Dim F = Abrir("FrmRelPolizaComprobantes")
        C(Of ComboBox)(F, "CboSerie").Text = "X9R"
        C(Of DateTimePicker)(F, "DtpDe").Value = #4/1/2033#
        C(Of DateTimePicker)(F, "DtpA").Value = #4/30/2033#
        Dim Grid = C(Of DataGridView)(F, "Grid")
        ' A lambda, so each call reads the grid as it stands after the latest refresh.
        Dim Filas = Function() Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("ColPoliza").Value & "|" & r.Cells("ColTotalPoliza").Value & "|" & r.Cells("ColTotalComprobante").Value & "|" & r.DefaultCellStyle.BackColor.Name).ToList()
        Clic(F, "cmdRefrescar")
        Dim Todas = Filas()
        ' chkFolio keeps only entries whose total differs from their CFDI total. X9R-2 (500
        ' against 0) stays, and X9R-1 (1160 against 1160) drops out.
        C(Of CheckBox)(F, "chkFolio").Checked = True
        Clic(F, "cmdRefrescar")
        Dim Descuadradas = Filas()
        F.Close()
        ' Matching totals are LightYellow and mismatches LightPink. The closing blank row is
        ' Yellow.
        CollectionAssert.AreEqual({"X9R-1|1,160.00|1,160.00|LightYellow", "X9R-2|500.00|0.00|LightPink", "|||Yellow"}, Todas, String.Join(" | ", Dialogos.Mensajes))
        CollectionAssert.AreEqual({"X9R-2|500.00|0.00|LightPink", "|||Yellow"}, Descuadradas)
    End Sub

End Class
