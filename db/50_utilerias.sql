-- Utilities (UTILERIAS) and VAT refunds: the period closing by module (its procedures, and the
-- check that keeps journal entries out of a closed month), the VAT refund movements, and the
-- closing-reports concentrator's snapshots (zz_snap_*) with the procedures that report on them.

-- ---------------------------------------------------------------- period closing (Cierre_Procesos)

-- A year of closing control for a module, company and branch, all months open. A year that was
-- taken out of service is put back; an active one is refused.
CREATE OR REPLACE FUNCTION conta_sp_insertar_cierreprocesos(id_empresa varchar, id_sucursal varchar, ejercicio int,
    sistema varchar, id_usuario varchar DEFAULT '') RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE est varchar;
BEGIN
    SELECT c.estatus INTO est FROM Cierre_Procesos c
    WHERE c.id_empresa = $1 AND c.id_sucursal = $2 AND c.ejercicio = $3 AND c.sistema = $4;
    IF est = 'ACTIVO' THEN
        RAISE EXCEPTION 'Ya existe el control de cierre de % para la sucursal % en el ejercicio %', $4, $2, $3;
    ELSIF FOUND THEN
        UPDATE Cierre_Procesos c SET estatus = 'ACTIVO', x = 1, mes_1 = 'ABIERTO', mes_2 = 'ABIERTO', mes_3 = 'ABIERTO',
            mes_4 = 'ABIERTO', mes_5 = 'ABIERTO', mes_6 = 'ABIERTO', mes_7 = 'ABIERTO', mes_8 = 'ABIERTO', mes_9 = 'ABIERTO',
            mes_10 = 'ABIERTO', mes_11 = 'ABIERTO', mes_12 = 'ABIERTO', id_usuario = coalesce($5, ''), fum = now()
        WHERE c.id_empresa = $1 AND c.id_sucursal = $2 AND c.ejercicio = $3 AND c.sistema = $4;
    ELSE
        INSERT INTO Cierre_Procesos (sistema, id_empresa, id_sucursal, ejercicio, id_usuario)
        VALUES ($4, $1, $2, $3, coalesce($5, ''));
    END IF;
END $$;

-- Takes a year of closing control out of service: it is no longer listed and closes nothing.
CREATE OR REPLACE FUNCTION conta_sp_eliminar_cierreprocesos(id_empresa varchar, id_sucursal varchar, ejercicio int,
    sistema varchar, id_usuario varchar DEFAULT '') RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
    UPDATE Cierre_Procesos c SET estatus = 'BAJA', id_usuario = coalesce($5, ''), fum = now()
    WHERE c.id_empresa = $1 AND c.id_sucursal = $2 AND c.ejercicio = $3 AND c.sistema = $4 AND c.estatus = 'ACTIVO';
    IF NOT FOUND THEN
        RAISE EXCEPTION 'No existe el control de cierre de % para la sucursal % en el ejercicio %', $4, $2, $3;
    END IF;
END $$;

-- Opens or closes one month, named as in the closing screen's columns (Enero .. Diciembre).
CREATE OR REPLACE FUNCTION conta_sp_modifica_cierreprocesos(id_empresa varchar, id_sucursal varchar, ejercicio int,
    sistema varchar, mes varchar, estatus varchar, id_usuario varchar DEFAULT '') RETURNS void LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE
    n int := array_position(ARRAY['ENERO','FEBRERO','MARZO','ABRIL','MAYO','JUNIO','JULIO','AGOSTO','SEPTIEMBRE',
                                  'OCTUBRE','NOVIEMBRE','DICIEMBRE'], upper(trim($5))::text);
    filas int;
BEGIN
    IF n IS NULL THEN
        RAISE EXCEPTION '''%'' no es un mes: selecciona la columna del mes a abrir o cerrar', $5;
    END IF;
    IF upper(trim($6)) NOT IN ('ABIERTO', 'CERRADO') THEN
        RAISE EXCEPTION 'Estatus de mes no valido: %', $6;
    END IF;
    EXECUTE format('UPDATE Cierre_Procesos SET mes_%s = $1, id_usuario = $2, fum = now()
        WHERE id_empresa = $3 AND id_sucursal = $4 AND ejercicio = $5 AND sistema = $6 AND estatus = ''ACTIVO''', n)
    USING upper(trim($6)), coalesce($7, ''), $1, $2, $3, $4;
    GET DIAGNOSTICS filas = ROW_COUNT;
    IF filas = 0 THEN
        RAISE EXCEPTION 'No existe el control de cierre de % para la sucursal % en el ejercicio %', $4, $2, $3;
    END IF;
END $$;

-- True when the month of p_fecha is closed for the module in the company, for the branch or for
-- all of them (TODAS).
CREATE OR REPLACE FUNCTION periodo_cerrado(p_sistema varchar, p_empresa varchar, p_sucursal varchar, p_fecha timestamp)
    RETURNS boolean LANGUAGE plpgsql STABLE AS $$
DECLARE cerrado boolean;
BEGIN
    EXECUTE format('SELECT bool_or(mes_%s = ''CERRADO'') FROM Cierre_Procesos WHERE sistema = $1 AND id_empresa = $2
        AND id_sucursal IN ($3, ''TODAS'', ''TODOS'') AND ejercicio = $4 AND estatus = ''ACTIVO''', extract(month FROM p_fecha)::int)
    INTO cerrado USING p_sistema, p_empresa, coalesce(p_sucursal, ''), extract(year FROM p_fecha)::int;
    RETURN coalesce(cerrado, false);
END $$;

-- A journal entry can't be captured in (nor moved into) a month closed for CONTABILIDAD.
CREATE OR REPLACE FUNCTION polizascaptura_valida_cierre() RETURNS trigger LANGUAGE plpgsql AS $$
BEGIN
    IF periodo_cerrado('CONTABILIDAD', NEW.id_empresa, NEW.id_sucursal, NEW.fecha) THEN
        RAISE EXCEPTION 'El periodo % esta cerrado para CONTABILIDAD en la empresa %: no se pueden capturar polizas en el',
            to_char(NEW.fecha, 'YYYY/MM'), NEW.id_empresa;
    END IF;
    RETURN NEW;
END $$;
DROP TRIGGER IF EXISTS polizascaptura_cierre ON PolizasCaptura;
CREATE TRIGGER polizascaptura_cierre BEFORE INSERT OR UPDATE OF fecha, id_empresa, id_sucursal ON PolizasCaptura
    FOR EACH ROW EXECUTE FUNCTION polizascaptura_valida_cierre();

-- ---------------------------------------------------------------- VAT refunds (frmAbcDevoluciones)

-- Invoices of suppliers whose VAT is claimed back: CAPTURA, ACTUALIZAD (posted) or CANCELADO.
CREATE TABLE IF NOT EXISTS DevolucionesIVA (
    movimiento serial PRIMARY KEY,
    empresa varchar(5) NOT NULL,
    fechamov timestamp NOT NULL,
    fechafact timestamp,
    proveedor varchar(20) NOT NULL,
    factura varchar(30) NOT NULL DEFAULT '',
    tasa numeric(9,2) NOT NULL DEFAULT 0,
    subtotal numeric(18,2) NOT NULL DEFAULT 0,
    iva numeric(18,2) NOT NULL DEFAULT 0,
    total numeric(18,2) NOT NULL DEFAULT 0,
    tipomov varchar(20) NOT NULL DEFAULT '',
    cheque varchar(20) NOT NULL DEFAULT '',
    fechacob timestamp,
    observaciones varchar(250) NOT NULL DEFAULT '',
    estatus varchar(10) NOT NULL DEFAULT 'CAPTURA',
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT ''
);

-- ---------------------------------------------------------------- closing concentrator

-- Existence of each article per store (tienda), the store of each branch, and the salesmen.
CREATE TABLE IF NOT EXISTS alm.Existencias (
    id_empresa varchar(5) NOT NULL,
    tienda varchar(10) NOT NULL,
    articulo varchar(30) NOT NULL,
    existencia numeric(18,4) NOT NULL DEFAULT 0,
    faltante numeric(18,4) DEFAULT 0,
    dañado numeric(18,4) DEFAULT 0,
    obsoleto numeric(18,4) DEFAULT 0,
    sobrante numeric(18,4) DEFAULT 0,
    costoultimo numeric(18,4) DEFAULT 0,
    costoprom numeric(18,4) DEFAULT 0,
    acondicionamiento numeric(18,4) DEFAULT 0,
    PRIMARY KEY (id_empresa, tienda, articulo)
);

CREATE TABLE IF NOT EXISTS Gob_Rel_DirEmpSuc (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    clave varchar(10) NOT NULL,
    PRIMARY KEY (id_empresa, clave)
);

CREATE TABLE IF NOT EXISTS Vendedores (
    id_empresa varchar(5) NOT NULL,
    id_vendedor varchar(20) NOT NULL,
    nombre varchar(150) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, id_vendedor)
);

-- A snapshot: the moment the figures of a closing (ejercicio, periodo) were taken.
CREATE TABLE IF NOT EXISTS zz_snap_cierre_cab (
    id_snapshot serial PRIMARY KEY,
    tipo varchar(20) NOT NULL DEFAULT 'MANUAL',
    ejercicio int NOT NULL,
    periodo int NOT NULL,
    fecha_corte timestamp NOT NULL,
    comentario varchar(200) DEFAULT '',
    id_usuario varchar(20) DEFAULT '',
    fecha_captura timestamp NOT NULL DEFAULT now()
);

-- Each snapshot table holds the rows of its live table as they were, under id_snapshot.
CREATE TABLE IF NOT EXISTS zz_snap_ctbsaldos (id_snapshot int NOT NULL, LIKE CtbSaldos);
CREATE TABLE IF NOT EXISTS zz_snap_exist (id_snapshot int NOT NULL, LIKE alm.Existencias);
CREATE TABLE IF NOT EXISTS zz_snap_facturas (id_snapshot int NOT NULL, LIKE Facturas);
CREATE TABLE IF NOT EXISTS zz_snap_facturasdet (id_snapshot int NOT NULL, LIKE FacturasDet);
CREATE TABLE IF NOT EXISTS zz_snap_movtosinvent (id_snapshot int NOT NULL, LIKE MovtosInvent);
CREATE TABLE IF NOT EXISTS zz_snap_movtosinventdet (id_snapshot int NOT NULL, LIKE MovtosInventDet);
CREATE TABLE IF NOT EXISTS zz_snap_cli_edocta (id_snapshot int NOT NULL, LIKE Cli_EdoCta);
CREATE TABLE IF NOT EXISTS zz_snap_cliaplicacion (id_snapshot int NOT NULL, LIKE CliAplicacion);
-- Transfers still in transit (TRANSFERENCIA movements in TRANSITO), line by line.
CREATE TABLE IF NOT EXISTS zz_snap_arttrans (
    id_snapshot int NOT NULL,
    id_empresa varchar(5), movimiento int, fecha timestamp, sucorigen varchar(5), sucdestino varchar(5),
    tipomovimiento varchar(20), folioalmacen int, articulo varchar(30), nombre varchar(150), cantidad numeric(18,4),
    unidadvta varchar(10), costo numeric(18,4), total numeric(18,2), concepto varchar(250), poliza varchar(40),
    id_usuario varchar(20)
);

-- Copies into zz_snap_<tabla> the rows of the live table that satisfy filtro (the columns both share).
CREATE OR REPLACE FUNCTION zz_snap_copia(p_id int, p_tabla text, p_fuente text, p_filtro text) RETURNS void LANGUAGE plpgsql AS $$
DECLARE cols text; vals text;
BEGIN
    SELECT string_agg(quote_ident(attname), ', ' ORDER BY attnum), string_agg('t.' || quote_ident(attname), ', ' ORDER BY attnum)
    INTO cols, vals FROM pg_attribute
    WHERE attrelid = ('zz_snap_' || p_tabla)::regclass AND attnum > 0 AND NOT attisdropped AND attname <> 'id_snapshot';
    EXECUTE format('INSERT INTO zz_snap_%s (id_snapshot, %s) SELECT $1, %s FROM %s t WHERE %s', p_tabla, cols, vals, p_fuente, p_filtro)
    USING p_id;
END $$;

-- zz_snap_capturar: takes a snapshot of the closing of ejercicio/periodo now. The cut-off is the
-- period's last day (today when the period is still running); balances of the year, the period's
-- invoices, inventory movements and customer documents up to the cut-off, the payments, the
-- existence and the transfers in transit as they are at this moment.
CREATE OR REPLACE FUNCTION zz_snap_capturar(ejercicio int, periodo int, tipo varchar DEFAULT 'MANUAL',
    comentario varchar DEFAULT '', id_usuario varchar DEFAULT '', OUT id_snapshot int) LANGUAGE plpgsql AS $$
DECLARE
    ini date;
    corte date;
    hasta text;
BEGIN
    IF $2 NOT BETWEEN 1 AND 12 THEN
        RAISE EXCEPTION 'Periodo no valido: %', $2;
    END IF;
    ini := make_date($1, $2, 1);
    corte := least((ini + interval '1 month - 1 day')::date, current_date);
    hasta := quote_literal(corte + 1);
    INSERT INTO zz_snap_cierre_cab (tipo, ejercicio, periodo, fecha_corte, comentario, id_usuario)
    VALUES (coalesce($3, 'MANUAL'), $1, $2, corte, coalesce($4, ''), coalesce($5, ''))
    RETURNING zz_snap_cierre_cab.id_snapshot INTO id_snapshot;
    PERFORM zz_snap_copia(id_snapshot, 'ctbsaldos', 'CtbSaldos', 't.ejercicio = ' || $1);
    PERFORM zz_snap_copia(id_snapshot, 'exist', 'alm.Existencias', 'true');
    PERFORM zz_snap_copia(id_snapshot, 'facturas', 'Facturas', format('t.fecha >= %L AND t.fecha < %s', ini, hasta));
    PERFORM zz_snap_copia(id_snapshot, 'facturasdet', 'FacturasDet', format('EXISTS (SELECT 1 FROM Facturas f WHERE f.id_empresa = t.id_empresa
        AND f.id_sucursal = t.id_sucursal AND f.movimiento = t.movimiento AND f.fecha >= %L AND f.fecha < %s)', ini, hasta));
    PERFORM zz_snap_copia(id_snapshot, 'movtosinvent', 'MovtosInvent', 't.fecha < ' || hasta);
    PERFORM zz_snap_copia(id_snapshot, 'movtosinventdet', 'MovtosInventDet', format('EXISTS (SELECT 1 FROM MovtosInvent m
        WHERE m.id_empresa = t.id_empresa AND m.movimiento = t.movimiento AND m.fecha < %s)', hasta));
    PERFORM zz_snap_copia(id_snapshot, 'cli_edocta', 'Cli_EdoCta', 't.fecha < ' || hasta);
    PERFORM zz_snap_copia(id_snapshot, 'cliaplicacion', 'CliAplicacion', 'true');
    INSERT INTO zz_snap_arttrans
    SELECT zz_snap_capturar.id_snapshot, m.id_empresa, m.movimiento, m.fecha, m.sucorigen, m.sucdestino, m.tipo, m.folio,
        d.articulo, coalesce(a.nombre, ''), d.cantidad, coalesce(a.unidadvta, ''), d.costo, round(d.cantidad * d.costo, 2),
        m.concepto, m.poliza, m.id_usuario
    FROM MovtosInvent m JOIN MovtosInventDet d ON d.id_empresa = m.id_empresa AND d.movimiento = m.movimiento
    LEFT JOIN alm.Articulos a ON a.articulo = d.articulo
    WHERE m.tipo = 'TRANSFERENCIA' AND m.estatus = 'TRANSITO';
END $$;

-- CONTA_SP_AUX_CONTABLE_SNAP: ledger of the postable accounts cuentaini..cuentafin of a snapshot's
-- closing between two dates, one branch or all (TODAS). Per account: orden 1 the opening balance
-- (the snapshot's balance at the end of the month before fechaini), orden 2 each posted line with
-- the running balance, orden 3 the account's totals, orden 4 the grand total. Debit-positive.
CREATE OR REPLACE FUNCTION conta_sp_aux_contable_snap(id_snapshot int, id_empresa varchar, id_sucursal varchar,
    fechaini date, fechafin date, cuentaini varchar, cuentafin varchar)
RETURNS TABLE(orden varchar, id_cuentactb varchar, nombre varchar, cuentactb varchar, sucursal varchar, fecha varchar,
    serie varchar, numero varchar, referencia varchar, concepto varchar, saldoinicial numeric, debe numeric, haber numeric,
    saldoactual numeric, poliza varchar, renglon int)
LANGUAGE plpgsql STABLE AS $$
DECLARE
    meses text[] := ARRAY['ant','ene','feb','mar','abr','may','jun','jul','ago','sep','oct','nov','dic'];
    todas boolean := upper(trim(coalesce($3, ''))) IN ('', 'TODAS', 'TODOS');
BEGIN
    RETURN QUERY EXECUTE format($q$
    WITH cta AS (
        SELECT c.id_cuentactb AS cuenta, trim(c.nombre) AS nombre,
            coalesce((SELECT sum(s.saldo_%s) FROM zz_snap_ctbsaldos s WHERE s.id_snapshot = $1 AND s.id_empresa = $2
                AND s.ejercicio = extract(year FROM $4)::int AND s.id_cuentactb = c.id_cuentactb AND ($7 OR s.id_sucursal = $3)), 0)
          + coalesce((SELECT sum(pd.debe - pd.haber) FROM PolizasDet pd WHERE pd.id_empresa = $2 AND pd.id_cuentactb = c.id_cuentactb
                AND pd.fecha >= date_trunc('month', $4) AND pd.fecha < $4 AND ($7 OR pd.id_sucursal = $3)), 0) AS inicial
        FROM CuentasCtb c
        WHERE c.id_empresa = $2 AND c.afectable = 'SI' AND c.id_cuentactb >= $5 AND ($6 = '' OR c.id_cuentactb <= rpad($6, 30, '9'))
    ), mov AS (
        SELECT cta.cuenta, pd.id_sucursal, pd.fecha, pd.serie, pd.numero, pd.referencia, pd.concepto, pd.debe, pd.haber, pd.renglon, pd.poliza,
            cta.inicial + sum(pd.debe - pd.haber) OVER (PARTITION BY cta.cuenta ORDER BY pd.fecha, pd.serie, pd.numero, pd.poliza, pd.renglon) AS saldo
        FROM cta JOIN PolizasDet pd ON pd.id_empresa = $2 AND pd.id_cuentactb = cta.cuenta
        WHERE pd.fecha >= $4 AND pd.fecha < $8 AND ($7 OR pd.id_sucursal = $3)
    ), lista AS (
        SELECT '1' AS o, cta.cuenta, cta.nombre, '' AS suc, NULL::timestamp AS f, '' AS ser, '' AS num, '' AS ref,
            'SALDO INICIAL' AS con, cta.inicial AS si, 0::numeric AS de, 0::numeric AS ha, cta.inicial AS sa, '' AS pol, 0 AS ren
        FROM cta WHERE cta.inicial <> 0 OR EXISTS (SELECT 1 FROM mov WHERE mov.cuenta = cta.cuenta)
        UNION ALL
        SELECT '2', mov.cuenta, cta.nombre, mov.id_sucursal, mov.fecha, mov.serie, mov.numero::text, coalesce(mov.referencia, ''),
            coalesce(mov.concepto, ''), cta.inicial, mov.debe, mov.haber, mov.saldo, mov.poliza, mov.renglon
        FROM mov JOIN cta ON cta.cuenta = mov.cuenta
        UNION ALL
        SELECT '3', cta.cuenta, cta.nombre, '', NULL, '', '', '', 'TOTAL DE LA CUENTA', cta.inicial, coalesce(sum(mov.debe), 0),
            coalesce(sum(mov.haber), 0), cta.inicial + coalesce(sum(mov.debe - mov.haber), 0), '', 0
        FROM cta LEFT JOIN mov ON mov.cuenta = cta.cuenta GROUP BY cta.cuenta, cta.nombre, cta.inicial
        HAVING cta.inicial <> 0 OR count(mov.cuenta) > 0
    )
    SELECT o::varchar, cuenta::varchar, nombre::varchar, cuenta::varchar, suc::varchar, coalesce(to_char(f, 'DD/MM/YYYY'), '')::varchar,
        ser::varchar, num::varchar, ref::varchar, con::varchar, si, de, ha, sa, pol::varchar, ren
    FROM (SELECT * FROM lista
          UNION ALL
          SELECT '4', 'ZZZZ', 'TOTAL GENERAL', '', NULL, '', '', '', '', sum(si), sum(de), sum(ha), sum(sa), '', 0
          FROM lista WHERE o = '3' HAVING count(*) > 0) l
    ORDER BY cuenta, o, f, ren$q$, meses[extract(month FROM $4)::int])
    USING $1, trim($2), trim(coalesce($3, '')), $4, trim(coalesce($6, '')), trim(coalesce($7, '')), todas, $5 + 1;
END $$;

-- RPT_SP_KARDEX_SNAP: movements of each article and branch between two dates from a snapshot's
-- inventory movements ('0' = every branch / article), with the running existence (it counts the
-- movements before fechaini too). In: ENTRADA, DEVOLUCION, CANCELACION, CANCGARANTIA and a transfer
-- received; out: the rest (a transfer leaves its origin). Cancelled movements and requests (SOLTRA)
-- don't move stock.
CREATE OR REPLACE FUNCTION rpt_sp_kardex_snap(id_snapshot int, fechaini date, fechafin date, id_sucursal varchar,
    articulo varchar, id_empresa varchar)
RETURNS TABLE("Sucursal" varchar, "Articulo" varchar, "Nombre" varchar, "Fecha" varchar, "Movimiento" int, "Tipo" varchar,
    "Folio" int, "Concepto" varchar, "Entradas" numeric, "Salidas" numeric, "Existencia" numeric, "Costo" numeric, "Importe" numeric)
LANGUAGE sql STABLE AS $$
WITH lin AS (
    SELECT s.suc, d.articulo, m.fecha, m.movimiento, m.tipo, m.folio, m.concepto, d.cantidad * s.signo AS cant, d.costo
    FROM zz_snap_movtosinvent m
    JOIN zz_snap_movtosinventdet d ON d.id_snapshot = m.id_snapshot AND d.id_empresa = m.id_empresa AND d.movimiento = m.movimiento
    CROSS JOIN LATERAL (VALUES
        (CASE WHEN m.tipo = 'TRANSFERENCIA' THEN coalesce(nullif(m.sucorigen, ''), m.id_sucursal) ELSE m.id_sucursal END,
         CASE WHEN m.tipo IN ('ENTRADA', 'DEVOLUCION', 'CANCELACION', 'CANCGARANTIA') THEN 1 ELSE -1 END),
        (CASE WHEN m.tipo = 'TRANSFERENCIA' AND m.estatus <> 'TRANSITO' THEN m.sucdestino END, 1)) s(suc, signo)
    WHERE m.id_snapshot = $1 AND m.id_empresa = trim($6) AND m.tipo <> 'SOLTRA' AND coalesce(m.estatus, '') <> 'CANCELADO'
      AND m.fecha < $3 + 1 AND s.suc IS NOT NULL AND (trim($4) = '0' OR s.suc = trim($4)) AND (trim($5) = '0' OR d.articulo = trim($5))
), k AS (
    SELECT lin.*, sum(lin.cant) OVER (PARTITION BY lin.suc, lin.articulo ORDER BY lin.fecha, lin.movimiento) AS exist FROM lin
)
SELECT k.suc::varchar, k.articulo::varchar, coalesce(a.nombre, '')::varchar, to_char(k.fecha, 'DD/MM/YYYY')::varchar, k.movimiento,
    k.tipo::varchar, k.folio, k.concepto::varchar, greatest(k.cant, 0), greatest(-k.cant, 0), k.exist, k.costo, round(abs(k.cant) * k.costo, 2)
FROM k LEFT JOIN alm.Articulos a ON a.articulo = k.articulo
WHERE k.fecha >= $2
ORDER BY k.suc, k.articulo, k.fecha, k.movimiento
$$;

-- ALM_SP_InvFisicos_SNAP: the physical inventory of a closing: each store's existence in the
-- snapshot of ejercicio/periodo, valued at average cost.
CREATE OR REPLACE FUNCTION alm_sp_invfisicos_snap(id_snapshot int, id_empresa varchar, ejercicio int, periodo int)
RETURNS TABLE("Sucursal" varchar, "Clave" varchar, "Articulo" varchar, "Nombre" varchar, "Unidad" varchar,
    "Existencia" numeric, "Costo Promedio" numeric, "Importe" numeric)
LANGUAGE sql STABLE AS $$
SELECT coalesce(r.id_sucursal, '')::varchar, e.tienda::varchar, e.articulo::varchar, coalesce(a.nombre, '')::varchar,
    coalesce(a.unidadvta, '')::varchar, e.existencia, e.costoprom, round(e.existencia * e.costoprom, 2)
FROM zz_snap_exist e
JOIN zz_snap_cierre_cab c ON c.id_snapshot = e.id_snapshot AND c.ejercicio = $3 AND c.periodo = $4
LEFT JOIN alm.Articulos a ON a.articulo = e.articulo
LEFT JOIN Gob_Rel_DirEmpSuc r ON r.id_empresa = e.id_empresa AND r.clave = e.tienda
WHERE e.id_snapshot = $1 AND e.id_empresa = trim($2) AND e.existencia <> 0
ORDER BY 1, 3
$$;
