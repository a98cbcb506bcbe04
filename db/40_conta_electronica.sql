-- Electronic accounting (menu group CONTA ELECTRONICA): the folders of the CFDI XML files, the
-- received and issued invoices read from them (header and concept lines), the links between posted
-- entries and invoices, and the procedures those screens call.

-- Parameters of the program kept in the database (the XML folders: GlbNetParametros).
CREATE TABLE IF NOT EXISTS NetParametros (
    parametro varchar(50) PRIMARY KEY,
    valor varchar(250) NOT NULL DEFAULT ''
);

-- Received invoices (CFDI 3.2/3.3/4.0): the data of the XML, where the file was organised and the
-- SAT stamp. Tipo is the kind in words (INGRESO, EGRESO, TRASLADO, PAGO, NOMINA) the screens filter on.
CREATE TABLE IF NOT EXISTS XmlRecibidos (
    uuid varchar(50) PRIMARY KEY,
    fecha timestamp NOT NULL,
    fechafact timestamp NOT NULL,
    version varchar(6) NOT NULL DEFAULT '',
    tipodecomprobante varchar(30) NOT NULL DEFAULT '',
    tipo varchar(30) NOT NULL DEFAULT '',
    serie varchar(25) NOT NULL DEFAULT '',
    folio varchar(40) NOT NULL DEFAULT '',
    rfcemisor varchar(30) NOT NULL DEFAULT '',
    nombreemisor varchar(254) NOT NULL DEFAULT '',
    calleemisor varchar(150) NOT NULL DEFAULT '',
    noexterioremisor varchar(30) NOT NULL DEFAULT '',
    nointerioremisor varchar(30) NOT NULL DEFAULT '',
    coloniaemisor varchar(100) NOT NULL DEFAULT '',
    localidademisor varchar(100) NOT NULL DEFAULT '',
    municipioemisor varchar(100) NOT NULL DEFAULT '',
    estadoemisor varchar(100) NOT NULL DEFAULT '',
    paisemisor varchar(50) NOT NULL DEFAULT '',
    codigopostalemisor varchar(10) NOT NULL DEFAULT '',
    rfcreceptor varchar(30) NOT NULL DEFAULT '',
    nombrereceptor varchar(254) NOT NULL DEFAULT '',
    callereceptor varchar(150) NOT NULL DEFAULT '',
    noexteriorreceptor varchar(30) NOT NULL DEFAULT '',
    nointeriorreceptor varchar(30) NOT NULL DEFAULT '',
    coloniareceptor varchar(100) NOT NULL DEFAULT '',
    localidadreceptor varchar(100) NOT NULL DEFAULT '',
    municipioreceptor varchar(100) NOT NULL DEFAULT '',
    estadoreceptor varchar(100) NOT NULL DEFAULT '',
    paisreceptor varchar(50) NOT NULL DEFAULT '',
    codigopostalreceptor varchar(10) NOT NULL DEFAULT '',
    lugarexpedicion varchar(150) NOT NULL DEFAULT '',
    metododepago varchar(30) NOT NULL DEFAULT '',
    formadepago varchar(30) NOT NULL DEFAULT '',
    numctapago varchar(30) NOT NULL DEFAULT '',
    condicionesdepago varchar(150) NOT NULL DEFAULT '',
    motivodescuento varchar(150) NOT NULL DEFAULT '',
    moneda varchar(25) NOT NULL DEFAULT '',
    tipocambio numeric(18,4) NOT NULL DEFAULT 1,
    subtotal numeric(18,2) NOT NULL DEFAULT 0,
    descuento numeric(18,2) NOT NULL DEFAULT 0,
    totalimpuestostrasladados numeric(18,2) NOT NULL DEFAULT 0,
    totalimpuestosretenidos numeric(18,2) NOT NULL DEFAULT 0,
    total numeric(18,2) NOT NULL DEFAULT 0,
    nocertificado varchar(30) NOT NULL DEFAULT '',
    certificado text NOT NULL DEFAULT '',
    sellocfd text NOT NULL DEFAULT '',
    nocertificadosat varchar(30) NOT NULL DEFAULT '',
    sellosat text NOT NULL DEFAULT '',
    fechatimbrado timestamp NOT NULL,
    cadenaoriginal text NOT NULL DEFAULT '',
    rutaxml varchar(500) NOT NULL DEFAULT '',
    rutapdf varchar(500) NOT NULL DEFAULT '',
    xml text NOT NULL DEFAULT '',
    estatus varchar(15) NOT NULL DEFAULT 'VIGENTE',
    acusecanc varchar(500) NOT NULL DEFAULT '',
    fechacargaxml timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS XmlRecibidosDet (
    uuid varchar(50) NOT NULL,
    renglon int NOT NULL,
    cantidad numeric(18,4) NOT NULL DEFAULT 0,
    unidad varchar(50) NOT NULL DEFAULT '',
    noidentificacion varchar(100) NOT NULL DEFAULT '',
    descripcion varchar(1000) NOT NULL DEFAULT '',
    valorunitario numeric(18,4) NOT NULL DEFAULT 0,
    importe numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (uuid, renglon)
);

-- Issued invoices: the same data as the received ones.
CREATE TABLE IF NOT EXISTS XmlEmitidos (LIKE XmlRecibidos INCLUDING DEFAULTS INCLUDING CONSTRAINTS, PRIMARY KEY (uuid));
CREATE TABLE IF NOT EXISTS XmlEmitidosDet (LIKE XmlRecibidosDet INCLUDING DEFAULTS, PRIMARY KEY (uuid, renglon));

-- Invoices (CFDI) that support a posted entry.
CREATE TABLE IF NOT EXISTS Rel_PolizaComprobantes (
    id_rel serial PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    poliza varchar(40) NOT NULL,
    uuid varchar(50) NOT NULL,
    rfc_emisor varchar(30) NOT NULL DEFAULT '',
    fecha_comprobante timestamp NOT NULL,
    moneda varchar(25) NOT NULL DEFAULT '',
    total numeric(18,2) NOT NULL DEFAULT 0,
    cfdi_xml text NOT NULL DEFAULT '',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- Value of the attribute of the node at ruta (XPath) whatever the case of its name (CFDI 3.2 writes
-- "rfc", 3.3 "Rfc"); '' when absent.
CREATE OR REPLACE FUNCTION cfdi_atributo(doc xml, ruta text, atributo text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
    SELECT replace(replace(replace(replace(replace(coalesce((xpath(ruta || '/@*[translate(local-name(), ''abcdefghijklmnopqrstuvwxyz'', ''ABCDEFGHIJKLMNOPQRSTUVWXYZ'') = '''
           || upper(atributo) || ''']', doc))[1]::text, ''), '&quot;', '"'), '&apos;', ''''), '&lt;', '<'), '&gt;', '>'), '&amp;', '&')
$$;

-- The kind of a CFDI in words: I/ingreso gives INGRESO, E/egreso EGRESO, T TRASLADO, P PAGO, N NOMINA.
CREATE OR REPLACE FUNCTION cfdi_tipo(tipo text) RETURNS text LANGUAGE sql IMMUTABLE AS $$
    SELECT CASE upper(left(trim(coalesce(tipo, '')), 1)) WHEN 'I' THEN 'INGRESO' WHEN 'E' THEN 'EGRESO' WHEN 'T' THEN 'TRASLADO'
           WHEN 'P' THEN 'PAGO' WHEN 'N' THEN 'NOMINA' ELSE upper(trim(coalesce(tipo, ''))) END
$$;

-- Stores a received CFDI read by frmXmlOrganizacionMasiva/frmXmlDescargaMasiva: the values the screen
-- read, the rest of the header and the concept lines from the XML, and the path the file gets in the
-- organised folder (RUTA_ORGANIZARXML_RECIBIDOS\YYYYM\RfcReceptor\RfcEmisor\UUID.xml). A cancellation
-- receipt (RfcEmisor CANCELADOS) marks the stored invoice as cancelled. iError 0 = stored.
CREATE OR REPLACE FUNCTION sp_insertaxml_recibidos(fecha timestamp, uuid varchar, rfcemisor varchar, rfcreceptor varchar,
    tipo varchar, moneda varchar, tc numeric, subtotal numeric, impuestost numeric, impuestosr numeric, total numeric,
    metodopago varchar, formapago varchar, version varchar, id_usuario varchar, sxml text, sacusecanc varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
DECLARE
    doc xml;
    c text := '/*[local-name()=''Comprobante'']';
    em text := '/*[local-name()=''Comprobante'']/*[local-name()=''Emisor'']';
    re text := '/*[local-name()=''Comprobante'']/*[local-name()=''Receptor'']';
    tfd text := '//*[local-name()=''TimbreFiscalDigital'']';
    con text := '(/*[local-name()=''Comprobante'']/*[local-name()=''Conceptos'']/*[local-name()=''Concepto''])';
    de text; dr text; raiz text; sep text; ruta text := '';
BEGIN
    IF rfcemisor = 'CANCELADOS' THEN
        UPDATE xmlrecibidos x SET estatus = 'CANCELADO', acusecanc = coalesce(sacusecanc, '') WHERE upper(x.uuid) = upper($2);
        IF NOT FOUND THEN
            RETURN QUERY SELECT 1, 'El comprobante ' || $2 || ' del acuse de cancelacion no esta registrado';
        ELSE
            RETURN QUERY SELECT 0, 'Comprobante ' || $2 || ' cancelado';
        END IF;
        RETURN;
    END IF;
    IF trim(coalesce($2, '')) = '' THEN
        RETURN QUERY SELECT 1, 'El comprobante no esta timbrado (no tiene UUID)';
        RETURN;
    END IF;
    IF EXISTS (SELECT 1 FROM xmlrecibidos x WHERE upper(x.uuid) = upper($2)) THEN
        RETURN QUERY SELECT 2, 'El comprobante ' || $2 || ' ya esta registrado';
        RETURN;
    END IF;
    sxml := regexp_replace(ltrim(sxml, E'\uFEFF \t\r\n'), '^<\?xml[^>]*\?>', '');
    doc := xmlparse(DOCUMENT sxml);
    de := em || '/*[local-name()=''DomicilioFiscal'']';
    dr := re || '/*[local-name()=''Domicilio'']';
    SELECT p.valor INTO raiz FROM netparametros p WHERE p.parametro = 'RUTA_ORGANIZARXML_RECIBIDOS';
    IF coalesce(raiz, '') <> '' THEN
        sep := CASE WHEN position('\' IN raiz) > 0 THEN '\' ELSE '/' END;
        ruta := rtrim(raiz, sep) || sep || extract(year FROM $1)::int || extract(month FROM $1)::int || sep || $4 || sep || $3 || sep || $2 || '.xml';
    END IF;
    INSERT INTO xmlrecibidos (uuid, fecha, fechafact, version, tipodecomprobante, tipo, serie, folio,
        rfcemisor, nombreemisor, calleemisor, noexterioremisor, nointerioremisor, coloniaemisor, localidademisor,
        municipioemisor, estadoemisor, paisemisor, codigopostalemisor,
        rfcreceptor, nombrereceptor, callereceptor, noexteriorreceptor, nointeriorreceptor, coloniareceptor, localidadreceptor,
        municipioreceptor, estadoreceptor, paisreceptor, codigopostalreceptor,
        lugarexpedicion, metododepago, formadepago, numctapago, condicionesdepago, motivodescuento, moneda, tipocambio,
        subtotal, descuento, totalimpuestostrasladados, totalimpuestosretenidos, total,
        nocertificado, certificado, sellocfd, nocertificadosat, sellosat, fechatimbrado,
        rutaxml, rutapdf, xml, id_usuario)
    VALUES ($2, $1, date_trunc('day', $1), coalesce($14, ''), cfdi_atributo(doc, c, 'TipoDeComprobante'), cfdi_tipo($5),
        cfdi_atributo(doc, c, 'Serie'), cfdi_atributo(doc, c, 'Folio'),
        $3, cfdi_atributo(doc, em, 'Nombre'), cfdi_atributo(doc, de, 'calle'), cfdi_atributo(doc, de, 'noExterior'),
        cfdi_atributo(doc, de, 'noInterior'), cfdi_atributo(doc, de, 'colonia'), cfdi_atributo(doc, de, 'localidad'),
        cfdi_atributo(doc, de, 'municipio'), cfdi_atributo(doc, de, 'estado'), cfdi_atributo(doc, de, 'pais'),
        cfdi_atributo(doc, de, 'codigoPostal'),
        $4, cfdi_atributo(doc, re, 'Nombre'), cfdi_atributo(doc, dr, 'calle'), cfdi_atributo(doc, dr, 'noExterior'),
        cfdi_atributo(doc, dr, 'noInterior'), cfdi_atributo(doc, dr, 'colonia'), cfdi_atributo(doc, dr, 'localidad'),
        cfdi_atributo(doc, dr, 'municipio'), cfdi_atributo(doc, dr, 'estado'), cfdi_atributo(doc, dr, 'pais'),
        cfdi_atributo(doc, dr, 'codigoPostal'),
        cfdi_atributo(doc, c, 'LugarExpedicion'),
        coalesce(nullif($12, ''), cfdi_atributo(doc, c, 'metodoDePago')),
        coalesce(nullif($13, ''), cfdi_atributo(doc, c, 'formaDePago')),
        cfdi_atributo(doc, c, 'NumCtaPago'), cfdi_atributo(doc, c, 'CondicionesDePago'), cfdi_atributo(doc, c, 'motivoDescuento'),
        coalesce($6, ''), coalesce($7, 1), coalesce($8, 0), coalesce(nullif(cfdi_atributo(doc, c, 'Descuento'), '')::numeric, 0),
        coalesce($9, 0), coalesce($10, 0), coalesce($11, 0),
        cfdi_atributo(doc, c, 'NoCertificado'), cfdi_atributo(doc, c, 'Certificado'), cfdi_atributo(doc, c, 'Sello'),
        cfdi_atributo(doc, tfd, 'NoCertificadoSAT'), cfdi_atributo(doc, tfd, 'SelloSAT'),
        coalesce(nullif(cfdi_atributo(doc, tfd, 'FechaTimbrado'), '')::timestamp, $1),
        ruta, CASE WHEN ruta = '' THEN '' ELSE left(ruta, length(ruta) - 4) || '.pdf' END, sxml, coalesce($15, ''));
    INSERT INTO xmlrecibidosdet (uuid, renglon, cantidad, unidad, noidentificacion, descripcion, valorunitario, importe)
    SELECT $2, n, coalesce(nullif(cfdi_atributo(doc, con || '[' || n || ']', 'Cantidad'), '')::numeric, 0),
           coalesce(nullif(cfdi_atributo(doc, con || '[' || n || ']', 'Unidad'), ''), cfdi_atributo(doc, con || '[' || n || ']', 'ClaveUnidad')),
           cfdi_atributo(doc, con || '[' || n || ']', 'NoIdentificacion'), cfdi_atributo(doc, con || '[' || n || ']', 'Descripcion'),
           coalesce(nullif(cfdi_atributo(doc, con || '[' || n || ']', 'ValorUnitario'), '')::numeric, 0),
           coalesce(nullif(cfdi_atributo(doc, con || '[' || n || ']', 'Importe'), '')::numeric, 0)
    FROM generate_series(1, coalesce(array_length(xpath(con, doc), 1), 0)) AS n;
    RETURN QUERY SELECT 0, 'Comprobante ' || $2 || ' registrado';
END $$;

-- Stored invoices (opcion 1 received, other issued) for frmComprobantesRecibidos: issuer RFC
-- containing emisor, receiver RFC receptor, date between fechaini and fechafin (whole days), kind
-- (TODOS = any), UUID containing foliofiscal, serie and folio; blank filters match everything.
CREATE OR REPLACE FUNCTION conta_sp_xmlcomprobantes(opcion int, emisor varchar, receptor varchar, fechaini timestamp,
    fechafin timestamp, tipo varchar, foliofiscal varchar, seriecfdi varchar, foliocfdi varchar)
RETURNS TABLE (fecha timestamp, serie varchar, folio varchar, rfcemisor varchar, nombreemisor varchar, rfcreceptor varchar,
    subtotal numeric, descuento numeric, totalimpuestostrasladados numeric, totalimpuestosretenidos numeric, total numeric,
    version varchar, tipocomprobante varchar, uuid varchar, lugarexpedicion varchar, metodopago varchar, noctapago varchar,
    formapago varchar, condicionespago varchar, moneda varchar, tc numeric, nocertificado varchar, nocertificadosat varchar,
    fechatimbrado timestamp, fechacargaxml timestamp, id_usuario varchar, rutaxml varchar, rutapdf varchar)
LANGUAGE sql STABLE AS $$
    SELECT x.fecha, x.serie, x.folio, x.rfcemisor, x.nombreemisor, x.rfcreceptor, x.subtotal, x.descuento,
           x.totalimpuestostrasladados, x.totalimpuestosretenidos, x.total, x.version, x.tipodecomprobante, x.uuid,
           x.lugarexpedicion, x.metododepago, x.numctapago, x.formadepago, x.condicionesdepago, x.moneda, x.tipocambio,
           x.nocertificado, x.nocertificadosat, x.fechatimbrado, x.fechacargaxml, x.id_usuario, x.rutaxml, x.rutapdf
    FROM (SELECT * FROM xmlrecibidos WHERE opcion = 1 UNION ALL SELECT * FROM xmlemitidos WHERE opcion <> 1) x
    WHERE (trim(coalesce(emisor, '')) = '' OR x.rfcemisor LIKE '%' || trim(emisor) || '%')
      AND (trim(coalesce(receptor, '')) = '' OR x.rfcreceptor = trim(receptor))
      AND x.fecha >= fechaini::date AND x.fecha < fechafin::date + 1
      AND (trim(coalesce($6, '')) IN ('', 'TODOS', 'TODAS') OR x.tipo = cfdi_tipo($6))
      AND (trim(coalesce(foliofiscal, '')) = '' OR upper(x.uuid) LIKE '%' || upper(trim(foliofiscal)) || '%')
      AND (trim(coalesce(seriecfdi, '')) = '' OR x.serie = trim(seriecfdi))
      AND (trim(coalesce(foliocfdi, '')) = '' OR x.folio = trim(foliocfdi))
    ORDER BY x.fecha, x.rfcemisor
$$;

-- Links an invoice to a posted entry of the company (accion 1) or removes the link id_rel (accion 0).
-- An invoice supports one entry only. iError 0 = done.
CREATE OR REPLACE FUNCTION sp_setxmltorelpolizacomprobante(id_empresa varchar, poliza varchar, accion int, id_rel int,
    uuid varchar, rfc_emisor varchar, fecha_comprobante timestamp, moneda varchar, total numeric, cfdi_xml text, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
DECLARE otra varchar;
BEGIN
    IF accion = 0 THEN
        DELETE FROM rel_polizacomprobantes r WHERE r.id_rel = $4;
        IF NOT FOUND THEN
            RETURN QUERY SELECT 1, 'La relacion ' || $4 || ' no existe';
        ELSE
            RETURN QUERY SELECT 0, 'Relacion eliminada';
        END IF;
        RETURN;
    END IF;
    IF NOT EXISTS (SELECT 1 FROM polizas p WHERE p.id_empresa = $1 AND p.poliza = $2) THEN
        RETURN QUERY SELECT 1, 'La poliza ' || $2 || ' no existe o no esta actualizada';
        RETURN;
    END IF;
    IF trim(coalesce($5, '')) = '' THEN
        RETURN QUERY SELECT 1, 'El comprobante no esta timbrado (no tiene UUID)';
        RETURN;
    END IF;
    SELECT r.poliza INTO otra FROM rel_polizacomprobantes r WHERE upper(r.uuid) = upper($5) LIMIT 1;
    IF otra IS NOT NULL THEN
        RETURN QUERY SELECT 2, 'El comprobante ' || $5 || ' ya esta relacionado con la poliza ' || otra;
        RETURN;
    END IF;
    INSERT INTO rel_polizacomprobantes (id_empresa, poliza, uuid, rfc_emisor, fecha_comprobante, moneda, total, cfdi_xml, id_usuario)
    VALUES ($1, $2, $5, coalesce($6, ''), $7, coalesce($8, ''), coalesce($9, 0), coalesce($10, ''), coalesce($11, ''));
    RETURN QUERY SELECT 0, 'Comprobante relacionado';
END $$;
