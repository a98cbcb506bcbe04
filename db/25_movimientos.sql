-- Movements of the sales, customer and warehouse modules that the generating screens turn into
-- journal entries, and the SP_GeneraPre_Poliza* procedures that list a period's movements with
-- their accounts. Poliza / PolizaCanc hold the entry a movement went into (PolizaCanc: the entry
-- of its cancellation); a movement with an empty one is still to be generated.
CREATE SCHEMA IF NOT EXISTS alm;

CREATE TABLE IF NOT EXISTS alm.Articulos (
    articulo varchar(30) PRIMARY KEY,
    nombre varchar(150) NOT NULL DEFAULT ''
);
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS division varchar(10) DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS depto varchar(10) DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS familia varchar(10) DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS unidadvta varchar(10) DEFAULT '';
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS capacidad_operacion numeric(18,4) DEFAULT 0;
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS inventariable smallint DEFAULT 1;
ALTER TABLE alm.Articulos ADD COLUMN IF NOT EXISTS estatus varchar(10) DEFAULT 'ACTIVO';

-- Sales documents (CveTipoDocto FACTURA, DEVOLUCION, REFACTURA) and their lines: importe before
-- VAT, iva, total; a line's costo is its cost amount.
CREATE TABLE IF NOT EXISTS Facturas (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    movimiento int NOT NULL,
    cvetipodocto varchar(20) NOT NULL DEFAULT 'FACTURA',
    serie varchar(10) DEFAULT '',
    folio int DEFAULT 0,
    fecha timestamp NOT NULL,
    id_cliente varchar(20) DEFAULT '',
    id_vendedor varchar(20) DEFAULT '',
    importe numeric(18,2) DEFAULT 0,
    iva numeric(18,2) DEFAULT 0,
    total numeric(18,2) DEFAULT 0,
    estatus varchar(15) DEFAULT 'ACTUALIZAD',
    fecha_cancelacion timestamp,
    itipoentrega int DEFAULT 1,
    poliza varchar(40) DEFAULT '',
    polizacanc varchar(40) DEFAULT '',
    PRIMARY KEY (id_empresa, id_sucursal, movimiento)
);

CREATE TABLE IF NOT EXISTS FacturasDet (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    movimiento int NOT NULL,
    renglon int NOT NULL DEFAULT 1,
    articulo varchar(30) NOT NULL,
    cantidad numeric(18,4) DEFAULT 0,
    precio numeric(18,4) DEFAULT 0,
    iva numeric(18,2) DEFAULT 0,
    subtotal numeric(18,2) DEFAULT 0,
    importe numeric(18,2) DEFAULT 0,
    costo numeric(18,2) DEFAULT 0,
    costo_canc numeric(18,2) DEFAULT 0,
    poliza varchar(40) DEFAULT '',
    polizacanc varchar(40) DEFAULT '',
    PRIMARY KEY (id_empresa, id_sucursal, movimiento, renglon)
);

-- Customer statement: documents (CveDocto D) and payments (M); CveTipoDocto NCR, CANCELACION, ...
CREATE TABLE IF NOT EXISTS Cli_EdoCta (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    movimiento int NOT NULL,
    cve_documento varchar(30) DEFAULT '',
    id_cliente varchar(20) DEFAULT '',
    nombre varchar(150) DEFAULT '',
    cvedocto varchar(1) DEFAULT 'D',
    cvetipodocto varchar(20) NOT NULL,
    serie varchar(10) DEFAULT '',
    seriefiscal varchar(10) DEFAULT '',
    numero int DEFAULT 0,
    concepto varchar(250) DEFAULT '',
    fecha timestamp NOT NULL,
    fechavence timestamp,
    importe numeric(18,2) DEFAULT 0,
    iva numeric(18,2) DEFAULT 0,
    total numeric(18,2) DEFAULT 0,
    saldodocto numeric(18,2) DEFAULT 0,
    sestatus varchar(15) DEFAULT 'ACTUALIZAD',
    c_moneda varchar(5) DEFAULT 'MXN',
    id_vendedor varchar(20) DEFAULT '',
    poliza varchar(40) DEFAULT '',
    polizacanc varchar(40) DEFAULT '',
    PRIMARY KEY (id_empresa, id_sucursal, movimiento)
);

CREATE TABLE IF NOT EXISTS CliAplicacion (
    cve_documento varchar(30) NOT NULL,
    cargo numeric(18,2) DEFAULT 0,
    abono numeric(18,2) DEFAULT 0,
    fecha_aplicacion timestamp,
    estatus smallint DEFAULT 1
);

-- Inventory movements (Tipo ENTRADA, SALIDA, DEVOLUCION, CANCELACION, TRANSFERENCIA,
-- ACONDICIONAMIENTO, GARANTIA, CANCGARANTIA, DEVPRO, SOLTRA) and their lines at unit cost.
CREATE TABLE IF NOT EXISTS MovtosInvent (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    movimiento int NOT NULL,
    tipo varchar(20) NOT NULL,
    folio int DEFAULT 0,
    fecha timestamp NOT NULL,
    estatus varchar(15) DEFAULT 'ACTUALIZAD',
    sucorigen varchar(5) DEFAULT '',
    sucdestino varchar(5) DEFAULT '',
    concepto varchar(250) DEFAULT '',
    id_usuario varchar(20) DEFAULT '',
    poliza varchar(40) DEFAULT '',
    polizacanc varchar(40) DEFAULT '',
    PRIMARY KEY (id_empresa, movimiento)
);

CREATE TABLE IF NOT EXISTS MovtosInventDet (
    id_empresa varchar(5) NOT NULL,
    movimiento int NOT NULL,
    renglon int NOT NULL DEFAULT 1,
    articulo varchar(30) NOT NULL,
    cantidad numeric(18,4) DEFAULT 0,
    costo numeric(18,4) DEFAULT 0,
    poliza varchar(40) DEFAULT '',
    polizacanc varchar(40) DEFAULT '',
    PRIMARY KEY (id_empresa, movimiento, renglon)
);

-- The rows every SP_GeneraPre_Poliza* returns (the columns the generating screens read).
DROP TYPE IF EXISTS pre_poliza_fila CASCADE;
CREATE TYPE pre_poliza_fila AS (
    movimiento varchar, poliza varchar, empresa varchar, sucursal varchar, fecha timestamp, tipo varchar,
    folio numeric, cuenta varchar, nombrecta varchar, debe numeric, haber numeric, articulo varchar,
    gastos numeric, costo numeric, cantidad numeric, descripcion varchar, agrupar varchar, orden varchar,
    concepto varchar);

-- Warehouse: each line of the period's movements of one type at cantidad x costo, debit to the
-- article's c_debe account and credit to its c_haber account (AfContable_Almacen, by article or
-- else by division/department/family). Mode 2 lists cancelled movements without a cancellation
-- entry and reverses the sides.
CREATE OR REPLACE FUNCTION pre_poliza_almacen(p_empresa varchar, p_sucursal varchar, p_ini timestamp, p_fin timestamp,
    p_tipo varchar, c_debe text, c_haber text, p_modo int) RETURNS SETOF pre_poliza_fila LANGUAGE plpgsql AS $$
DECLARE col text := CASE WHEN p_modo = 2 THEN 'polizacanc' ELSE 'poliza' END;
BEGIN
    RETURN QUERY EXECUTE format($q$
    SELECT x.* FROM (
      SELECT m.movimiento::varchar, coalesce(m.%1$I, '')::varchar, m.id_empresa::varchar, m.id_sucursal::varchar, m.fecha,
        m.tipo::varchar, m.folio::numeric, coalesce(s.cuenta, '')::varchar, coalesce(cc.nombre, 'NO EXISTE')::varchar,
        CASE WHEN s.lado = 'D' THEN round(d.cantidad * d.costo, 2) ELSE 0 END,
        CASE WHEN s.lado = 'H' THEN round(d.cantidad * d.costo, 2) ELSE 0 END,
        d.articulo::varchar, 0::numeric, d.costo, d.cantidad, coalesce(a.nombre, '')::varchar,
        (m.tipo || ' ' || m.id_sucursal)::varchar, s.orden::varchar,
        (m.tipo || ' ' || m.folio || ' ' || coalesce(m.concepto, ''))::varchar
      FROM movtosinvent m
      JOIN movtosinventdet d ON d.id_empresa = m.id_empresa AND d.movimiento = m.movimiento
      LEFT JOIN alm.articulos a ON a.articulo = d.articulo
      LEFT JOIN LATERAL (SELECT af.* FROM afcontable_almacen af WHERE af.id_empresa = m.id_empresa
          AND (af.articulo = d.articulo OR (coalesce(af.articulo, '') = '' AND af.division = a.division
               AND af.depto = a.depto AND af.familia = a.familia))
          ORDER BY (af.articulo = d.articulo) DESC LIMIT 1) af ON true
      CROSS JOIN LATERAL (VALUES ('1', CASE WHEN $5 = 2 THEN 'H' ELSE 'D' END, af.%2$I),
                                 ('2', CASE WHEN $5 = 2 THEN 'D' ELSE 'H' END, af.%3$I)) s(orden, lado, cuenta)
      LEFT JOIN cuentasctb cc ON cc.id_empresa = m.id_empresa AND cc.id_cuentactb = s.cuenta
      WHERE m.id_empresa = $1 AND ($2 = '' OR m.id_sucursal = $2) AND m.fecha BETWEEN $3 AND $4
        AND m.tipo = $6 AND (coalesce(m.estatus, '') = 'CANCELADO') = ($5 = 2) AND coalesce(m.%1$I, '') = ''
    ) x ORDER BY 17, 18, 1$q$, col, c_debe, c_haber)
    USING p_empresa, coalesce(p_sucursal, ''), p_ini, p_fin, p_modo, p_tipo;
END $$;

-- Customers: each document of the period of one type (Facturas or Cli_EdoCta) with the lines of
-- its accounting assignment (AfContable rows of afectacion p_afcontable: Tipo TOTAL, IVA or
-- IMPORTE names the amount, DebeoHaber the side) and, for sales documents, each line's importe
-- on the article's c_art account (AfContable_Almacen) on side p_lado. Mode 2 as above.
CREATE OR REPLACE FUNCTION pre_poliza_clientes(p_empresa varchar, p_sucursal varchar, p_ini timestamp, p_fin timestamp,
    p_origen text, p_tipodocto varchar, p_afcontable varchar, c_art text, p_lado varchar, p_modo int)
    RETURNS SETOF pre_poliza_fila LANGUAGE plpgsql AS $$
DECLARE
    col text := CASE WHEN p_modo = 2 THEN 'polizacanc' ELSE 'poliza' END;
    docs text;
BEGIN
    IF p_origen = 'FACTURAS' THEN
        docs := format('SELECT f.id_empresa, f.id_sucursal, f.movimiento, f.fecha, f.cvetipodocto, f.folio, f.importe,
            f.iva, f.total, f.estatus, coalesce(f.%1$I, '''') pol, coalesce((SELECT cl.nombre FROM clientes cl
            WHERE cl.id_cliente = f.id_cliente LIMIT 1), '''') nombre FROM facturas f', col);
    ELSE
        docs := format('SELECT f.id_empresa, f.id_sucursal, f.movimiento, f.fecha, f.cvetipodocto, f.numero, f.importe,
            f.iva, f.total, f.sestatus, coalesce(f.%1$I, '''') pol, coalesce(f.nombre, '''') nombre FROM cli_edocta f', col);
    END IF;
    RETURN QUERY EXECUTE format($q$
    WITH doc AS (SELECT * FROM (%1$s) f(id_empresa, id_sucursal, movimiento, fecha, tipo, folio, importe, iva, total,
                 estatus, pol, nombre)
        WHERE f.id_empresa = $1 AND ($2 = '' OR f.id_sucursal = $2) AND f.fecha BETWEEN $3 AND $4 AND f.tipo = $6
          AND (coalesce(f.estatus, '') = 'CANCELADO') = ($5 = 2) AND f.pol = ''),
    lin AS (
        SELECT f.*, ac.cuenta::varchar cuenta, upper(left(ac.debeohaber, 1)) lado,
            CASE upper(trim(ac.tipo)) WHEN 'TOTAL' THEN f.total WHEN 'IVA' THEN f.iva WHEN 'IMPORTE' THEN f.importe ELSE 0 END imp,
            ''::varchar articulo, 0::numeric cantidad, f.nombre::varchar descr, coalesce(ac.orden, '1')::varchar orden
        FROM doc f JOIN afcontable ac ON ac.id_empresa = f.id_empresa AND ac.afcontable = $7
        UNION ALL
        SELECT f.*, af.%2$I::varchar, $8, d.importe, d.articulo::varchar, d.cantidad, coalesce(a.nombre, '')::varchar, '5'
        FROM doc f JOIN facturasdet d ON $9 = 'FACTURAS' AND $10 <> '' AND d.id_empresa = f.id_empresa
             AND d.id_sucursal = f.id_sucursal AND d.movimiento = f.movimiento
        LEFT JOIN alm.articulos a ON a.articulo = d.articulo
        LEFT JOIN LATERAL (SELECT af.* FROM afcontable_almacen af WHERE af.id_empresa = f.id_empresa
            AND (af.articulo = d.articulo OR (coalesce(af.articulo, '') = '' AND af.division = a.division
                 AND af.depto = a.depto AND af.familia = a.familia))
            ORDER BY (af.articulo = d.articulo) DESC LIMIT 1) af ON true)
    SELECT l.movimiento::varchar, l.pol::varchar, l.id_empresa::varchar, l.id_sucursal::varchar, l.fecha, l.tipo::varchar,
        l.folio::numeric, coalesce(l.cuenta, '')::varchar, coalesce(cc.nombre, 'NO EXISTE')::varchar,
        CASE WHEN (l.lado = 'D') <> ($5 = 2) THEN l.imp ELSE 0 END, CASE WHEN (l.lado = 'D') = ($5 = 2) THEN l.imp ELSE 0 END,
        l.articulo, 0::numeric, 0::numeric, l.cantidad, l.descr, (l.tipo || ' ' || l.id_sucursal)::varchar, l.orden,
        (l.tipo || ' ' || l.folio || ' ' || l.nombre)::varchar
    FROM lin l LEFT JOIN cuentasctb cc ON cc.id_empresa = l.id_empresa AND cc.id_cuentactb = l.cuenta
    WHERE l.imp <> 0
    ORDER BY 17, 18, 1$q$, docs, coalesce(nullif(c_art, ''), 'ctactb_ventas'))
    USING p_empresa, coalesce(p_sucursal, ''), p_ini, p_fin, p_modo, p_tipodocto, p_afcontable, p_lado, p_origen, coalesce(c_art, '');
END $$;

-- The procedures each screen calls: movement type, accounts and mode.
CREATE OR REPLACE FUNCTION sp_generapre_polizacliventas(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'FACTURAS', 'FACTURA', 'VENTAS', 'ctactb_ventas', 'H', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaclidevos(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'FACTURAS', 'DEVOLUCION', 'DEVOLUCIONES', 'ctactb_devo', 'D', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaclidevoscanceladas(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'FACTURAS', 'DEVOLUCION', 'DEVOLUCIONES', 'ctactb_devo', 'D', 2) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaclirefact(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'FACTURAS', 'REFACTURA', 'REFACTURACION', 'ctactb_devorefact', 'D', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaclincr(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'CLIEDOCTA', 'NCR', 'NCR', '', 'D', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaclicanc(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_clientes($1, $2, $3, $4, 'CLIEDOCTA', 'CANCELACION', 'CANCELACIONES', '', 'D', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaentradas(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'ENTRADA', 'ctactb_almacen', 'ctactb_almremision', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaconsumos(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'SALIDA', 'ctactb_costos', 'ctactb_almacen', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizatransferencias(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'TRANSFERENCIA', 'ctactb_transferdes', 'ctactb_transferori', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizadevoluciones(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'DEVOLUCION', 'ctactb_almacen', 'ctactb_costos', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizadevolucionescanceladas(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'DEVOLUCION', 'ctactb_almacen', 'ctactb_costos', 2) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizacancelaciones(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'CANCELACION', 'ctactb_almacen', 'ctactb_canc', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizaacondicionamiento(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'ACONDICIONAMIENTO', 'ctactb_vor', 'ctactb_almacen', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizagarantiasnoree(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'GARANTIA', 'ctactb_gtianoreem', 'ctactb_almacen', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizacancelagarantiasnoree(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'CANCGARANTIA', 'ctactb_almacen', 'ctactb_gtianoreem', 1) $$;
CREATE OR REPLACE FUNCTION sp_generapre_polizadevpro(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp)
    RETURNS SETOF pre_poliza_fila LANGUAGE sql AS $$ SELECT * FROM pre_poliza_almacen($1, $2, $3, $4, 'DEVPRO', 'ctactb_almremision', 'ctactb_almacen', 1) $$;

-- The series of each module and movement type the generating screens take their entries in
-- (pubTraerSeriePoliza: Series.modulo / Series.concepto), any branch, valid for any date, with
-- automatic folio; FrmPolizasAlmTraspasos lists transfers under series DAT.
INSERT INTO Series (id_empresa, serie, nombre, automatica, fechainicio, fechafin, modulo, concepto)
SELECT '01', s.serie, s.nombre, 'SI', '1900-01-01', '2099-12-31 23:59:59', s.modulo, s.concepto FROM (VALUES
    ('CVT', 'VENTAS A CLIENTES', 'CLIENTES', 'FACTURA'),
    ('CDV', 'DEVOLUCIONES DE CLIENTES', 'CLIENTES', 'DEVOLUCION'),
    ('CRF', 'REFACTURACIONES', 'CLIENTES', 'REFACTURA'),
    ('CNC', 'NOTAS DE CREDITO A CLIENTES', 'CLIENTES', 'NCR'),
    ('CCN', 'CANCELACIONES DE CLIENTES', 'CLIENTES', 'CANCELACION'),
    ('DAE', 'ENTRADAS DE ALMACEN', 'ALMACEN', 'ENTRADA'),
    ('DAS', 'SALIDAS DE ALMACEN', 'ALMACEN', 'SALIDA'),
    ('DAD', 'DEVOLUCIONES DE ALMACEN', 'ALMACEN', 'DEVOLUCION'),
    ('DAC', 'CANCELACIONES DE ALMACEN', 'ALMACEN', 'CANCELACION'),
    ('DAT', 'TRASPASOS DE ALMACEN', 'ALMACEN', 'TRASPASOS'),
    ('DAA', 'ACONDICIONAMIENTOS', 'ALMACEN', 'ACONDICIONAMIENTO'),
    ('DAG', 'GARANTIAS', 'ALMACEN', 'GARANTIA'),
    ('DAN', 'CANCELACIONES DE GARANTIAS', 'ALMACEN', 'CANCGARANTIA'),
    ('DAP', 'DEVOLUCIONES A PROVEEDORES', 'ALMACEN', 'DEVPRO')
) s(serie, nombre, modulo, concepto)
ON CONFLICT DO NOTHING;
