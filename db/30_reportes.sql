-- Reports (REPORTES): regeneration of CtbSaldos from the posted entries, the account ledger, the
-- warehouse-vs-journal check, and the tables of the third-party analytic relations (bal.*).

-- The account analysis (frmAnalisisCta) also reads the previous year's debits and credits and the
-- month budgets of each balance row.
ALTER TABLE CtbSaldos ADD COLUMN IF NOT EXISTS debe_ant numeric(18,2) NOT NULL DEFAULT 0;
ALTER TABLE CtbSaldos ADD COLUMN IF NOT EXISTS haber_ant numeric(18,2) NOT NULL DEFAULT 0;
DO $$ DECLARE m text; BEGIN
    FOREACH m IN ARRAY ARRAY['ene','feb','mar','abr','may','jun','jul','ago','sep','oct','nov','dic'] LOOP
        EXECUTE format('ALTER TABLE CtbSaldos ADD COLUMN IF NOT EXISTS presup_%s numeric(18,2) NOT NULL DEFAULT 0', m);
    END LOOP;
END $$;

-- SP_Reproceso_ra_SALDOSCTB: rebuilds the balances of a company and year from Polizas/PolizasDet.
-- Postable accounts take their month debits/credits (periodo yyyyMM; yyyy13 is the closing entry)
-- and the running balances saldo_<mes> = saldo_ant + debits - credits (debit-positive); summary
-- accounts (their code is a prefix of the postable ones) take the sum of their postable descendants.
-- In January the opening balance comes from the previous year's closing balance.
CREATE OR REPLACE FUNCTION sp_reproceso_ra_saldosctb(empresa varchar, ejercicio varchar, mes_inicio integer, mes_fin integer,
    id_usuario varchar DEFAULT '', OUT ierror numeric, OUT msg varchar)
LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE
    meses text[] := ARRAY['ene','feb','mar','abr','may','jun','jul','ago','sep','oct','nov','dic'];
    emp varchar := trim(sp_reproceso_ra_saldosctb.empresa);
    ej varchar := trim(sp_reproceso_ra_saldosctb.ejercicio);
    eji integer;
    columnas text := 'saldo_ant, debe_cie, haber_cie';
    acumulado text := 'saldo_ant';
    saldos text := '';
    m integer;
BEGIN
    ierror := 0; msg := '';
    IF mes_inicio IS NULL OR mes_fin IS NULL OR mes_inicio < 1 OR mes_fin > 12 OR mes_inicio > mes_fin OR ej !~ '^[0-9]{4}$' THEN
        ierror := 1; msg := 'Periodo a regenerar no valido: ' || coalesce(ej, '') || ' ' || coalesce(mes_inicio::text, '') || ' a ' || coalesce(mes_fin::text, '');
        RETURN;
    END IF;
    eji := ej::integer;

    -- a row for each branch and account (and its summary accounts) with posted lines in the year
    INSERT INTO CtbSaldos (id_empresa, id_sucursal, ejercicio, id_cuentactb)
    SELECT DISTINCT pd.id_empresa, pd.id_sucursal, eji, c.id_cuentactb
    FROM PolizasDet pd
    JOIN CuentasCtb c ON c.id_empresa = pd.id_empresa AND pd.id_cuentactb LIKE rtrim(c.id_cuentactb) || '%'
    WHERE pd.id_empresa = emp AND left(pd.periodo, 4) = ej
      AND NOT EXISTS (SELECT 1 FROM CtbSaldos s WHERE s.id_empresa = pd.id_empresa AND s.id_sucursal = pd.id_sucursal
                      AND s.ejercicio = eji AND s.id_cuentactb = c.id_cuentactb);

    IF mes_inicio = 1 THEN
        -- balances carried from the previous year, also for accounts without movements this year
        INSERT INTO CtbSaldos (id_empresa, id_sucursal, ejercicio, id_cuentactb)
        SELECT p.id_empresa, p.id_sucursal, eji, p.id_cuentactb FROM CtbSaldos p
        WHERE p.id_empresa = emp AND p.ejercicio = eji - 1 AND p.saldo_dic + p.debe_cie - p.haber_cie <> 0
          AND NOT EXISTS (SELECT 1 FROM CtbSaldos s WHERE s.id_empresa = p.id_empresa AND s.id_sucursal = p.id_sucursal
                          AND s.ejercicio = eji AND s.id_cuentactb = p.id_cuentactb);
        UPDATE CtbSaldos s SET saldo_ant = p.saldo_dic + p.debe_cie - p.haber_cie
        FROM CtbSaldos p
        WHERE p.id_empresa = s.id_empresa AND p.id_sucursal = s.id_sucursal AND p.id_cuentactb = s.id_cuentactb
          AND p.ejercicio = eji - 1 AND s.id_empresa = emp AND s.ejercicio = eji;
    END IF;

    -- debits and credits of the months asked for (13 = closing entry, with December)
    FOR m IN mes_inicio .. CASE WHEN mes_fin = 12 THEN 13 ELSE mes_fin END LOOP
        EXECUTE format('UPDATE CtbSaldos s SET debe_%1$s = coalesce(t.debe, 0), haber_%1$s = coalesce(t.haber, 0)
            FROM CtbSaldos k LEFT JOIN (SELECT pd.id_sucursal, pd.id_cuentactb, sum(pd.debe) AS debe, sum(pd.haber) AS haber
                FROM PolizasDet pd WHERE pd.id_empresa = $1 AND pd.periodo = $3 GROUP BY pd.id_sucursal, pd.id_cuentactb) t
              ON t.id_sucursal = k.id_sucursal AND t.id_cuentactb = k.id_cuentactb
            WHERE k.id_empresa = s.id_empresa AND k.id_sucursal = s.id_sucursal AND k.ejercicio = s.ejercicio
              AND k.id_cuentactb = s.id_cuentactb AND s.id_empresa = $1 AND s.ejercicio = $2',
            CASE WHEN m = 13 THEN 'cie' ELSE meses[m] END)
        USING emp, eji, ej || lpad(m::text, 2, '0');
    END LOOP;

    -- running balances of every month
    FOR m IN 1 .. 12 LOOP
        acumulado := acumulado || format(' + debe_%1$s - haber_%1$s', meses[m]);
        saldos := saldos || CASE WHEN m > 1 THEN ', ' ELSE '' END || format('saldo_%s = %s', meses[m], acumulado);
        columnas := columnas || format(', debe_%1$s, haber_%1$s, saldo_%1$s', meses[m]);
    END LOOP;
    EXECUTE 'UPDATE CtbSaldos SET ' || saldos || ' WHERE id_empresa = $1 AND ejercicio = $2' USING emp, eji;

    -- summary accounts: the sum of their postable descendants, branch by branch
    EXECUTE format('UPDATE CtbSaldos s SET (%1$s) = (SELECT %2$s FROM CtbSaldos d
            JOIN CuentasCtb cd ON cd.id_empresa = d.id_empresa AND cd.id_cuentactb = d.id_cuentactb AND cd.afectable = ''SI''
            WHERE d.id_empresa = s.id_empresa AND d.id_sucursal = s.id_sucursal AND d.ejercicio = s.ejercicio
              AND d.id_cuentactb LIKE rtrim(s.id_cuentactb) || ''%%'' AND d.id_cuentactb <> s.id_cuentactb)
        FROM CuentasCtb c
        WHERE c.id_empresa = s.id_empresa AND c.id_cuentactb = s.id_cuentactb AND coalesce(c.afectable, '''') <> ''SI''
          AND s.id_empresa = $1 AND s.ejercicio = $2',
        columnas, (SELECT string_agg(format('coalesce(sum(d.%1$s), 0)', trim(x)), ', ') FROM unnest(string_to_array(columnas, ',')) x))
    USING emp, eji;
EXCEPTION WHEN OTHERS THEN
    ierror := 1; msg := SQLERRM;
END $$;

-- CONTA_SP_AUX_CONTABLE: ledger of the postable accounts cuentaini..cuentafin (blank: open end; the
-- final code covers its subaccounts) between two dates, for one branch or all ('', TODAS, TODOS).
-- Per account: orden 0 opening balance, orden 1 each posted line with the running balance, orden 2
-- totals. Balances are shown in the account's nature (credit accounts positive when in credit).
CREATE OR REPLACE FUNCTION conta_sp_aux_contable(id_empresa varchar, id_sucursal varchar, fechaini timestamp, fechafin timestamp,
    cuentaini varchar, cuentafin varchar)
RETURNS TABLE(orden varchar, id_cuentactb varchar, cuentactb varchar, nombre varchar, sucursal varchar, fecha varchar, serie varchar,
    numero varchar, referencia varchar, concepto varchar, saldoinicial numeric, debe numeric, haber numeric, saldoactual numeric,
    renglon integer, poliza varchar)
LANGUAGE sql STABLE AS $$
WITH par AS (
    SELECT trim($1) AS emp, trim($2) AS suc, upper(trim(coalesce($2, ''))) IN ('', 'TODAS', 'TODOS') AS todas,
           $3::date AS ini, $4::date + 1 AS sig, extract(year FROM $3)::integer AS ej,
           trim(coalesce($5, '')) AS cini, trim(coalesce($6, '')) AS cfin
), cta AS (
    SELECT c.id_cuentactb AS cuenta, trim(c.nombre) AS nombre, CASE WHEN upper(left(c.naturaleza, 1)) = 'D' THEN 1 ELSE -1 END AS signo,
        coalesce((SELECT sum(s.saldo_ant) FROM CtbSaldos s WHERE s.id_empresa = par.emp AND s.ejercicio = par.ej
                  AND s.id_cuentactb = c.id_cuentactb AND (par.todas OR s.id_sucursal = par.suc)), 0)
      + coalesce((SELECT sum(pd.debe - pd.haber) FROM PolizasDet pd WHERE pd.id_empresa = par.emp AND pd.id_cuentactb = c.id_cuentactb
                  AND left(pd.periodo, 4) = par.ej::varchar AND pd.fecha < par.ini AND (par.todas OR pd.id_sucursal = par.suc)), 0) AS inicial
    FROM CuentasCtb c, par
    WHERE c.id_empresa = par.emp AND c.afectable = 'SI'
      AND (par.cini = '' OR c.id_cuentactb >= par.cini) AND (par.cfin = '' OR c.id_cuentactb <= rpad(par.cfin, 20, '9'))
), mov AS (
    SELECT cta.cuenta, pd.id_sucursal, pd.fecha, pd.serie, pd.numero, pd.referencia, pd.concepto, pd.debe, pd.haber, pd.renglon, pd.poliza,
           cta.inicial + sum(pd.debe - pd.haber) OVER (PARTITION BY cta.cuenta ORDER BY pd.fecha, pd.serie, pd.numero, pd.poliza, pd.renglon) AS saldo
    FROM cta JOIN PolizasDet pd ON pd.id_cuentactb = cta.cuenta, par
    WHERE pd.id_empresa = par.emp AND pd.fecha >= par.ini AND pd.fecha < par.sig AND (par.todas OR pd.id_sucursal = par.suc)
), lista AS (
    SELECT '0'::varchar AS orden, cta.cuenta, cta.nombre, ''::varchar AS sucursal, NULL::timestamp AS fecha, ''::varchar AS serie, ''::varchar AS numero,
           ''::varchar AS referencia, 'SALDO INICIAL'::varchar AS concepto, cta.signo * cta.inicial AS saldoinicial, 0::numeric AS debe, 0::numeric AS haber,
           cta.signo * cta.inicial AS saldoactual, 0 AS renglon, ''::varchar AS poliza, ''::varchar AS llave
    FROM cta WHERE cta.inicial <> 0 OR EXISTS (SELECT 1 FROM mov WHERE mov.cuenta = cta.cuenta)
    UNION ALL
    SELECT '1', mov.cuenta, cta.nombre, mov.id_sucursal, mov.fecha, mov.serie, mov.numero::varchar, coalesce(mov.referencia, ''), coalesce(mov.concepto, ''),
           cta.signo * cta.inicial, mov.debe, mov.haber, cta.signo * mov.saldo, mov.renglon, mov.poliza,
           to_char(mov.fecha, 'YYYYMMDD') || rpad(coalesce(mov.serie, ''), 10) || lpad(mov.numero::varchar, 12, '0') || rpad(mov.poliza, 30) || lpad(mov.renglon::varchar, 6, '0')
    FROM mov JOIN cta ON cta.cuenta = mov.cuenta
    UNION ALL
    SELECT '2', cta.cuenta, cta.nombre, '', NULL, '', '', '', 'TOTAL DE LA CUENTA', cta.signo * cta.inicial,
           coalesce(sum(mov.debe), 0), coalesce(sum(mov.haber), 0),
           cta.signo * (cta.inicial + coalesce(sum(mov.debe - mov.haber), 0)), 0, '', ''
    FROM cta LEFT JOIN mov ON mov.cuenta = cta.cuenta
    GROUP BY cta.cuenta, cta.nombre, cta.signo, cta.inicial
    HAVING cta.inicial <> 0 OR count(mov.cuenta) > 0
)
SELECT orden, cuenta, cuenta, nombre, sucursal, coalesce(to_char(fecha, 'YYYY/MM/DD'), ''), serie, numero, referencia, concepto,
       saldoinicial, debe, haber, saldoactual, renglon, poliza
FROM lista ORDER BY cuenta, orden, llave
$$;

-- Warehouse against journal (frmCompulsaAlmDiarioDet). Each line of the period's inventory
-- movements (not cancelled) is valued at cantidad x costo on the inventory side of its warehouse
-- account (AfContable_Almacen by article, else by division/department/family; transfers use the
-- origin's transfer account): debit for what comes in, credit for what goes out. It is paired with
-- the posted line of the movement's entry (PolizasDet of MovtosInvent.Poliza whose Referencia is
-- the movement) on that account, side and amount; the entry's lines on those accounts left unpaired
-- are listed with no warehouse value (when no article is asked for).
ALTER TABLE MovtosInvent ADD COLUMN IF NOT EXISTS tipodocgenero varchar(20) DEFAULT '';
ALTER TABLE MovtosInvent ADD COLUMN IF NOT EXISTS movtogenero varchar(30) DEFAULT '';

CREATE OR REPLACE FUNCTION conta_compulsa_lineas(p_empresa varchar, p_sucursal varchar, p_articulo varchar, p_ini timestamp, p_fin timestamp)
RETURNS TABLE(sucursal varchar, fecha timestamp, tipo varchar, movimiento varchar, tipodocgenero varchar, movtogenero varchar,
    articulo varchar, nombre varchar, entrada numeric, salida numeric, costoneto numeric, debealmacen numeric, haberalmacen numeric,
    serie varchar, numero integer, poliza varchar, fechapoliza timestamp, id_cuentactb varchar, debepoliza numeric, haberpoliza numeric)
LANGUAGE sql STABLE AS $$
WITH mov AS (
    SELECT m.id_sucursal, m.fecha, m.tipo, m.movimiento::varchar AS movimiento, coalesce(m.tipodocgenero, '') AS tipodocgenero,
           coalesce(m.movtogenero, '') AS movtogenero, d.articulo, coalesce(a.nombre, '') AS nombre, d.cantidad, d.renglon,
           round(d.cantidad * d.costo, 2) AS valor, m.tipo IN ('ENTRADA', 'DEVOLUCION', 'CANCELACION', 'CANCGARANTIA') AS entra,
           coalesce(CASE WHEN m.tipo = 'TRANSFERENCIA' THEN af.ctactb_transferori ELSE af.ctactb_almacen END, '') AS cuenta,
           coalesce(m.poliza, '') AS poliza
    FROM MovtosInvent m
    JOIN MovtosInventDet d ON d.id_empresa = m.id_empresa AND d.movimiento = m.movimiento
    LEFT JOIN alm.Articulos a ON a.articulo = d.articulo
    LEFT JOIN LATERAL (SELECT f.* FROM AfContable_Almacen f WHERE f.id_empresa = m.id_empresa
        AND (f.articulo = d.articulo OR (coalesce(f.articulo, '') = '' AND f.division = a.division AND f.depto = a.depto AND f.familia = a.familia))
        ORDER BY (f.articulo = d.articulo) DESC LIMIT 1) af ON true
    WHERE m.id_empresa = $1 AND (trim($2) IN ('', '0') OR m.id_sucursal = trim($2)) AND (trim($3) = '' OR d.articulo = trim($3))
      AND m.fecha BETWEEN $4 AND $5 AND coalesce(m.estatus, '') <> 'CANCELADO' AND m.tipo <> 'SOLTRA'
), movn AS (
    SELECT mov.*, row_number() OVER (PARTITION BY mov.movimiento, mov.cuenta, mov.entra, mov.valor ORDER BY mov.renglon) AS n FROM mov
), pol AS (
    SELECT pd.poliza, pd.referencia, pd.id_cuentactb, pd.debe, pd.haber, pd.renglon,
           row_number() OVER (PARTITION BY pd.poliza, pd.referencia, pd.id_cuentactb, pd.debe <> 0, pd.debe + pd.haber ORDER BY pd.renglon) AS n
    FROM PolizasDet pd
    WHERE pd.id_empresa = $1 AND (pd.poliza, pd.referencia, pd.id_cuentactb) IN (SELECT mov.poliza, mov.movimiento, mov.cuenta FROM mov)
), par AS (
    SELECT movn.*, pol.renglon AS renglonpol, coalesce(pol.debe, 0) AS debepol, coalesce(pol.haber, 0) AS haberpol
    FROM movn LEFT JOIN pol ON pol.poliza = movn.poliza AND pol.referencia = movn.movimiento AND pol.id_cuentactb = movn.cuenta
        AND (pol.debe <> 0) = movn.entra AND pol.debe + pol.haber = movn.valor AND pol.n = movn.n
)
SELECT par.id_sucursal, par.fecha, par.tipo, par.movimiento, par.tipodocgenero, par.movtogenero, par.articulo, par.nombre,
       CASE WHEN par.entra THEN par.cantidad ELSE 0 END, CASE WHEN par.entra THEN 0 ELSE par.cantidad END, par.valor,
       CASE WHEN par.entra THEN par.valor ELSE 0 END, CASE WHEN par.entra THEN 0 ELSE par.valor END,
       coalesce(p.serie, ''), coalesce(p.numero, 0), par.poliza, p.fecha, par.cuenta, par.debepol, par.haberpol
FROM par LEFT JOIN Polizas p ON p.id_empresa = $1 AND p.poliza = par.poliza
UNION ALL
SELECT x.id_sucursal, x.fecha, x.tipo, x.movimiento, x.tipodocgenero, x.movtogenero, '', 'SIN MOVIMIENTO DE ALMACEN', 0, 0, 0, 0, 0,
       coalesce(p.serie, ''), coalesce(p.numero, 0), pol.poliza, p.fecha, pol.id_cuentactb, pol.debe, pol.haber
FROM pol
JOIN (SELECT DISTINCT mov.id_sucursal, mov.fecha, mov.tipo, mov.movimiento, mov.tipodocgenero, mov.movtogenero, mov.poliza FROM mov) x
  ON x.poliza = pol.poliza AND x.movimiento = pol.referencia
LEFT JOIN Polizas p ON p.id_empresa = $1 AND p.poliza = pol.poliza
WHERE trim($3) = '' AND NOT EXISTS (SELECT 1 FROM par WHERE par.poliza = pol.poliza AND par.renglonpol = pol.renglon)
$$;

CREATE OR REPLACE FUNCTION conta_sp_compulsa_cta_alm_det_1(id_empresa varchar, id_sucursal varchar, articulo varchar, fechaini timestamp, fechafin timestamp)
RETURNS TABLE(sucursal varchar, fecha timestamp, tipo varchar, movimiento varchar, tipodocgenero varchar, movtogenero varchar,
    articulo varchar, nombre varchar, entrada numeric, salida numeric, costoneto numeric, debealmacen numeric, haberalmacen numeric,
    serie varchar, numero integer, poliza varchar, fechapoliza timestamp, id_cuentactb varchar, debepoliza numeric, haberpoliza numeric,
    dif_debe numeric, dif_haber numeric)
LANGUAGE sql STABLE AS $$
SELECT l.*, l.debealmacen - l.debepoliza, l.haberalmacen - l.haberpoliza
FROM conta_compulsa_lineas($1, $2, $3, $4, $5) l
ORDER BY l.sucursal, l.fecha, l.movimiento, l.articulo DESC
$$;

-- Totals by series of the entries, and by branch when Tipo is 1 (else the branch is TODAS).
CREATE OR REPLACE FUNCTION conta_sp_compulsa_cta_alm_det(id_empresa varchar, id_sucursal varchar, articulo varchar, fechaini timestamp,
    fechafin timestamp, tipo integer)
RETURNS TABLE(sucursal varchar, serie varchar, debealmacen numeric, haberalmacen numeric, debepoliza numeric, haberpoliza numeric,
    dif_debe numeric, dif_haber numeric)
LANGUAGE sql STABLE AS $$
SELECT CASE WHEN $6 = 1 THEN l.sucursal ELSE 'TODAS' END, l.serie, sum(l.debealmacen), sum(l.haberalmacen), sum(l.debepoliza),
       sum(l.haberpoliza), sum(l.debealmacen - l.debepoliza), sum(l.haberalmacen - l.haberpoliza)
FROM conta_compulsa_lineas($1, $2, $3, $4, $5) l
GROUP BY 1, 2 ORDER BY 1, 2
$$;

-- Third-party analytic relations (FrmRelAnaliticas): the parties, the accounts that hold each
-- party's balance by group (CLIENTES, DEUDORES, PROVEEDORES, ACREEDORES, ANTICIPOS), the captured
-- reconciled balances and the nettings of an asset group against its liability group.
CREATE SCHEMA IF NOT EXISTS bal;
CREATE TABLE IF NOT EXISTS bal.Terceros (
    id_tercero serial PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    nombre varchar(150) NOT NULL,
    esfilial smallint NOT NULL DEFAULT 0,
    estatus varchar(10) NOT NULL DEFAULT 'ACTIVO'
);
CREATE TABLE IF NOT EXISTS bal.TercerosCuentas (
    id_tercero integer NOT NULL REFERENCES bal.Terceros,
    rubro varchar(20) NOT NULL,
    id_cuentactb varchar(30) NOT NULL,
    PRIMARY KEY (id_tercero, rubro, id_cuentactb)
);
CREATE TABLE IF NOT EXISTS bal.Conciliaciones (
    id serial PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    ejercicio integer NOT NULL,
    mes integer NOT NULL,
    rubro varchar(20) NOT NULL,
    id_tercero integer NOT NULL,
    saldosistema numeric(18,2) NOT NULL DEFAULT 0,
    saldoconciliado numeric(18,2) NOT NULL DEFAULT 0,
    motivo varchar(250) NOT NULL DEFAULT '',
    origen varchar(20) NOT NULL DEFAULT '',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);
CREATE TABLE IF NOT EXISTS bal.Aplicaciones (
    id serial PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    ejercicio integer NOT NULL,
    mes integer NOT NULL,
    id_tercero integer NOT NULL,
    rubroactivo varchar(20) NOT NULL,
    rubropasivo varchar(20) NOT NULL,
    importe numeric(18,2) NOT NULL DEFAULT 0,
    esautomatica smallint NOT NULL DEFAULT 0,
    motivo varchar(250) NOT NULL DEFAULT '',
    origen varchar(20) NOT NULL DEFAULT '',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- Balance of each party and group at the end of a month, in the nature of its accounts.
CREATE OR REPLACE FUNCTION bal.fn_saldostercero(ejercicio integer, mes integer)
RETURNS TABLE(id_tercero integer, rubro varchar, saldosistema numeric)
LANGUAGE sql STABLE AS $$
SELECT tc.id_tercero, tc.rubro,
       sum(CASE WHEN upper(left(c.naturaleza, 1)) = 'D' THEN 1 ELSE -1 END *
           CASE $2 WHEN 1 THEN s.saldo_ene WHEN 2 THEN s.saldo_feb WHEN 3 THEN s.saldo_mar WHEN 4 THEN s.saldo_abr
                   WHEN 5 THEN s.saldo_may WHEN 6 THEN s.saldo_jun WHEN 7 THEN s.saldo_jul WHEN 8 THEN s.saldo_ago
                   WHEN 9 THEN s.saldo_sep WHEN 10 THEN s.saldo_oct WHEN 11 THEN s.saldo_nov ELSE s.saldo_dic END)
FROM bal.TercerosCuentas tc
JOIN bal.Terceros t ON t.id_tercero = tc.id_tercero
JOIN CuentasCtb c ON c.id_empresa = t.id_empresa AND c.id_cuentactb = tc.id_cuentactb
JOIN CtbSaldos s ON s.id_empresa = t.id_empresa AND s.id_cuentactb = tc.id_cuentactb AND s.ejercicio = $1
GROUP BY tc.id_tercero, tc.rubro
$$;
