-- Journal entries: captured (PolizasCaptura/Det), posted (Polizas/PolizasDet), account balances
-- (CtbSaldos), period closing by module (Cierre_Procesos) and the procedures that post, un-post,
-- copy, modify, import and delete entries.

CREATE TABLE IF NOT EXISTS PolizasCaptura (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) DEFAULT '',
    fecha timestamp NOT NULL,
    serie varchar(10) NOT NULL,
    numero int NOT NULL DEFAULT 0,
    poliza varchar(40) NOT NULL,
    periodo varchar(6) DEFAULT '',
    renglones int DEFAULT 0,
    concepto varchar(250) DEFAULT '',
    debe numeric(18,2) DEFAULT 0,
    haber numeric(18,2) DEFAULT 0,
    usuario varchar(20) DEFAULT '',
    fechacap timestamp DEFAULT now(),
    estatus varchar(15) DEFAULT 'CAPTURA',
    nomcheque varchar(150) DEFAULT '',
    impcheque numeric(18,2) DEFAULT 0,
    cifra numeric(18,2) DEFAULT 0,
    fum timestamp DEFAULT now(),
    referencia varchar(100) DEFAULT '',
    autonumsuc varchar(30) DEFAULT '',
    folio_aclaracion varchar(30) DEFAULT '',
    movimientoorigen varchar(30) DEFAULT '',
    tablaorigen varchar(30) DEFAULT '',
    PRIMARY KEY (id_empresa, poliza)
);

CREATE TABLE IF NOT EXISTS Polizas (LIKE PolizasCaptura INCLUDING DEFAULTS, PRIMARY KEY (id_empresa, poliza));

CREATE TABLE IF NOT EXISTS PolizasCapturaDet (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) DEFAULT '',
    fecha timestamp,
    serie varchar(10) DEFAULT '',
    numero int DEFAULT 0,
    poliza varchar(40) NOT NULL,
    renglon int NOT NULL,
    periodo varchar(6) DEFAULT '',
    id_cuentactb varchar(30) NOT NULL,
    nomcuenta varchar(150) DEFAULT '',
    concepto varchar(250) DEFAULT '',
    id_cuentactb2 varchar(30) DEFAULT '',
    nomcuenta2 varchar(150) DEFAULT '',
    concepto2 varchar(250) DEFAULT '',
    debe numeric(18,2) DEFAULT 0,
    haber numeric(18,2) DEFAULT 0,
    referencia varchar(100) DEFAULT '',
    autonumsuc varchar(30) DEFAULT '',
    sublibro varchar(20) DEFAULT '',
    tiposublibro varchar(30) DEFAULT '',
    tbsublibro varchar(30) DEFAULT '',
    nomsublibro varchar(150) DEFAULT '',
    PRIMARY KEY (id_empresa, poliza, renglon)
);

CREATE TABLE IF NOT EXISTS PolizasDet (LIKE PolizasCapturaDet INCLUDING DEFAULTS, PRIMARY KEY (id_empresa, poliza, renglon));

-- Balances per account, branch and year: opening balance, each month's debits, credits and
-- closing balance (debit minus credit), and the year-end closing entry.
CREATE TABLE IF NOT EXISTS CtbSaldos (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    id_cuentactb varchar(30) NOT NULL,
    ejercicio int NOT NULL,
    saldo_ant numeric(18,2) NOT NULL DEFAULT 0,
    debe_ene numeric(18,2) NOT NULL DEFAULT 0, haber_ene numeric(18,2) NOT NULL DEFAULT 0, saldo_ene numeric(18,2) NOT NULL DEFAULT 0,
    debe_feb numeric(18,2) NOT NULL DEFAULT 0, haber_feb numeric(18,2) NOT NULL DEFAULT 0, saldo_feb numeric(18,2) NOT NULL DEFAULT 0,
    debe_mar numeric(18,2) NOT NULL DEFAULT 0, haber_mar numeric(18,2) NOT NULL DEFAULT 0, saldo_mar numeric(18,2) NOT NULL DEFAULT 0,
    debe_abr numeric(18,2) NOT NULL DEFAULT 0, haber_abr numeric(18,2) NOT NULL DEFAULT 0, saldo_abr numeric(18,2) NOT NULL DEFAULT 0,
    debe_may numeric(18,2) NOT NULL DEFAULT 0, haber_may numeric(18,2) NOT NULL DEFAULT 0, saldo_may numeric(18,2) NOT NULL DEFAULT 0,
    debe_jun numeric(18,2) NOT NULL DEFAULT 0, haber_jun numeric(18,2) NOT NULL DEFAULT 0, saldo_jun numeric(18,2) NOT NULL DEFAULT 0,
    debe_jul numeric(18,2) NOT NULL DEFAULT 0, haber_jul numeric(18,2) NOT NULL DEFAULT 0, saldo_jul numeric(18,2) NOT NULL DEFAULT 0,
    debe_ago numeric(18,2) NOT NULL DEFAULT 0, haber_ago numeric(18,2) NOT NULL DEFAULT 0, saldo_ago numeric(18,2) NOT NULL DEFAULT 0,
    debe_sep numeric(18,2) NOT NULL DEFAULT 0, haber_sep numeric(18,2) NOT NULL DEFAULT 0, saldo_sep numeric(18,2) NOT NULL DEFAULT 0,
    debe_oct numeric(18,2) NOT NULL DEFAULT 0, haber_oct numeric(18,2) NOT NULL DEFAULT 0, saldo_oct numeric(18,2) NOT NULL DEFAULT 0,
    debe_nov numeric(18,2) NOT NULL DEFAULT 0, haber_nov numeric(18,2) NOT NULL DEFAULT 0, saldo_nov numeric(18,2) NOT NULL DEFAULT 0,
    debe_dic numeric(18,2) NOT NULL DEFAULT 0, haber_dic numeric(18,2) NOT NULL DEFAULT 0, saldo_dic numeric(18,2) NOT NULL DEFAULT 0,
    debe_cie numeric(18,2) NOT NULL DEFAULT 0, haber_cie numeric(18,2) NOT NULL DEFAULT 0,
    PRIMARY KEY (id_empresa, id_sucursal, id_cuentactb, ejercicio)
);

-- Month status (ABIERTO/CERRADO) of each module, branch and year; the series-like columns are
-- read by the closing screen's look-up.
CREATE TABLE IF NOT EXISTS Cierre_Procesos (
    sistema varchar(30) NOT NULL,
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    ejercicio int NOT NULL,
    mes_1 varchar(10) DEFAULT 'ABIERTO', mes_2 varchar(10) DEFAULT 'ABIERTO', mes_3 varchar(10) DEFAULT 'ABIERTO',
    mes_4 varchar(10) DEFAULT 'ABIERTO', mes_5 varchar(10) DEFAULT 'ABIERTO', mes_6 varchar(10) DEFAULT 'ABIERTO',
    mes_7 varchar(10) DEFAULT 'ABIERTO', mes_8 varchar(10) DEFAULT 'ABIERTO', mes_9 varchar(10) DEFAULT 'ABIERTO',
    mes_10 varchar(10) DEFAULT 'ABIERTO', mes_11 varchar(10) DEFAULT 'ABIERTO', mes_12 varchar(10) DEFAULT 'ABIERTO',
    mes int, serie varchar(10), nombre varchar(100), automatica varchar(2), externa varchar(2), folio int,
    fechainicio timestamp, fechafin timestamp, folioini int, foliofin int,
    x smallint DEFAULT 1,
    estatus varchar(10) DEFAULT 'ACTIVO',
    id_usuario varchar(20) DEFAULT '',
    fum timestamp DEFAULT now(),
    PRIMARY KEY (sistema, id_empresa, id_sucursal, ejercicio)
);

-- Entry templates (frmCtbPoliza's assistant) and the employees an entry line may name (sublibro).
CREATE TABLE IF NOT EXISTS asistente_polizas (
    asistente varchar(30) PRIMARY KEY,
    concepto varchar(250) DEFAULT '',
    serie varchar(10) DEFAULT ''
);

CREATE TABLE IF NOT EXISTS NomEmpleados (
    id_empresa varchar(5) NOT NULL,
    id_empleado varchar(20) NOT NULL,
    nombre varchar(150) NOT NULL,
    estatus smallint NOT NULL DEFAULT 1,
    PRIMARY KEY (id_empresa, id_empleado)
);

-- The series a generating screen uses for a module and movement type (pubTraerSeriePoliza).
ALTER TABLE IF EXISTS Series ADD COLUMN IF NOT EXISTS modulo varchar(30) DEFAULT '';
ALTER TABLE IF EXISTS Series ADD COLUMN IF NOT EXISTS concepto varchar(30) DEFAULT '';

-- Adds a line's debit and credit to the balances of its account and of every account whose code
-- begins it (its parents), in the entry's month and the closing balances from there on,
-- including later years.
CREATE OR REPLACE FUNCTION ctb_afecta_saldos(p_empresa varchar, p_sucursal varchar, p_cuenta varchar,
    p_fecha timestamp, p_debe numeric, p_haber numeric) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    meses text[] := ARRAY['ene','feb','mar','abr','may','jun','jul','ago','sep','oct','nov','dic'];
    mes int := extract(month FROM p_fecha);
    anio int := extract(year FROM p_fecha);
    mov text;
    sigue text := 'saldo_ant = saldo_ant + $1 - $2';
    k int;
    c record;
BEGIN
    mov := format('debe_%1$s = debe_%1$s + $1, haber_%1$s = haber_%1$s + $2', meses[mes]);
    FOR k IN 1..12 LOOP
        IF k >= mes THEN
            mov := mov || format(', saldo_%1$s = saldo_%1$s + $1 - $2', meses[k]);
        END IF;
        sigue := sigue || format(', saldo_%1$s = saldo_%1$s + $1 - $2', meses[k]);
    END LOOP;
    FOR c IN SELECT cc.id_cuentactb FROM cuentasctb cc
             WHERE cc.id_empresa = p_empresa AND p_cuenta LIKE rtrim(cc.id_cuentactb) || '%' LOOP
        IF NOT EXISTS (SELECT 1 FROM ctbsaldos s WHERE s.id_empresa = p_empresa AND s.id_sucursal = p_sucursal
                       AND s.id_cuentactb = c.id_cuentactb AND s.ejercicio = anio) THEN
            INSERT INTO ctbsaldos (id_empresa, id_sucursal, id_cuentactb, ejercicio, saldo_ant, saldo_ene, saldo_feb,
                saldo_mar, saldo_abr, saldo_may, saldo_jun, saldo_jul, saldo_ago, saldo_sep, saldo_oct, saldo_nov, saldo_dic)
            SELECT p_empresa, p_sucursal, c.id_cuentactb, anio, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s, a.s
            FROM (SELECT coalesce((SELECT s.saldo_dic FROM ctbsaldos s WHERE s.id_empresa = p_empresa
                  AND s.id_sucursal = p_sucursal AND s.id_cuentactb = c.id_cuentactb AND s.ejercicio = anio - 1), 0) AS s) a;
        END IF;
        EXECUTE 'UPDATE ctbsaldos SET ' || mov || ' WHERE id_empresa = $3 AND id_sucursal = $4 AND id_cuentactb = $5 AND ejercicio = $6'
            USING p_debe, p_haber, p_empresa, p_sucursal, c.id_cuentactb, anio;
        EXECUTE 'UPDATE ctbsaldos SET ' || sigue || ' WHERE id_empresa = $3 AND id_sucursal = $4 AND id_cuentactb = $5 AND ejercicio > $6'
            USING p_debe, p_haber, p_empresa, p_sucursal, c.id_cuentactb, anio;
    END LOOP;
END $$;

-- Points the movements that carried an entry at its new key ('' frees them).
CREATE OR REPLACE FUNCTION pol_reasigna_origen(p_anterior varchar, p_nueva varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE t text;
BEGIN
    FOREACH t IN ARRAY ARRAY['movtosinvent','movtosinventdet','facturas','facturasdet','cli_edocta'] LOOP
        IF to_regclass(t) IS NOT NULL THEN
            EXECUTE format('UPDATE %I SET poliza = $2 WHERE poliza = $1', t) USING p_anterior, p_nueva;
            EXECUTE format('UPDATE %I SET polizacanc = $2 WHERE polizacanc = $1', t) USING p_anterior, p_nueva;
        END IF;
    END LOOP;
END $$;

-- Copies an entry between the capture and posted tables, by the columns both tables have.
CREATE OR REPLACE FUNCTION pol_copia(p_origen text, p_destino text, p_empresa varchar, p_poliza varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE cols text;
BEGIN
    SELECT string_agg(quote_ident(a.attname), ', ' ORDER BY a.attnum) INTO cols
    FROM pg_attribute a JOIN pg_attribute b ON b.attrelid = p_destino::regclass AND b.attname = a.attname
      AND b.attnum > 0 AND NOT b.attisdropped
    WHERE a.attrelid = p_origen::regclass AND a.attnum > 0 AND NOT a.attisdropped;
    EXECUTE format('INSERT INTO %I (%s) SELECT %s FROM %I WHERE id_empresa = $1 AND poliza = $2', p_destino, cols, cols, p_origen)
        USING p_empresa, p_poliza;
END $$;

-- Posting: a balanced captured entry whose accounts all exist and are postable moves to
-- Polizas/PolizasDet and its lines are added to the balances.
CREATE OR REPLACE FUNCTION sp_actualizapoliza(id_empresa varchar, poliza varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_emp varchar := id_empresa;
    v_pol varchar := poliza;
    h record;
    r record;
    n int; td numeric; th numeric;
BEGIN
    IF trim(coalesce(v_pol, '')) = '' THEN RETURN; END IF;  -- the totals row of frmPolizasPendientes
    SELECT * INTO h FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'La póliza % no está en captura.', v_pol;
    END IF;
    IF EXISTS (SELECT 1 FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_pol) THEN
        RAISE EXCEPTION 'La póliza % ya está actualizada.', v_pol;
    END IF;
    SELECT count(*), coalesce(sum(d.debe), 0), coalesce(sum(d.haber), 0) INTO n, td, th
    FROM polizascapturadet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol;
    IF n = 0 THEN
        RAISE EXCEPTION 'La póliza % no tiene renglones.', v_pol;
    END IF;
    IF td <> th THEN
        RAISE EXCEPTION 'La póliza % está descuadrada: debe % haber %.', v_pol, td, th;
    END IF;
    IF EXISTS (SELECT 1 FROM polizascapturadet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol
               AND NOT EXISTS (SELECT 1 FROM cuentasctb c WHERE c.id_empresa = d.id_empresa
                               AND c.id_cuentactb = d.id_cuentactb AND upper(left(trim(c.afectable), 1)) = 'S')) THEN
        RAISE EXCEPTION 'La póliza % tiene cuentas que no existen o no son afectables.', v_pol;
    END IF;
    PERFORM pol_copia('polizascaptura', 'polizas', v_emp, v_pol);
    UPDATE polizas p SET renglones = n, debe = td, haber = th, estatus = 'ACTUALIZADA', fum = now()
    WHERE p.id_empresa = v_emp AND p.poliza = v_pol;
    PERFORM pol_copia('polizascapturadet', 'polizasdet', v_emp, v_pol);
    UPDATE polizasdet d SET nomcuenta = c.nombre FROM cuentasctb c
    WHERE d.id_empresa = v_emp AND d.poliza = v_pol AND c.id_empresa = d.id_empresa AND c.id_cuentactb = d.id_cuentactb;
    FOR r IN SELECT d.id_sucursal, d.id_cuentactb, d.debe, d.haber FROM polizascapturadet d
             WHERE d.id_empresa = v_emp AND d.poliza = v_pol LOOP
        PERFORM ctb_afecta_saldos(v_emp, coalesce(r.id_sucursal, ''), r.id_cuentactb, h.fecha, r.debe, r.haber);
    END LOOP;
    DELETE FROM polizascapturadet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol;
    DELETE FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol;
END $$;

-- Un-posting: takes the lines back out of the balances and returns the entry to capture.
CREATE OR REPLACE FUNCTION sp_desactualizapoliza(id_empresa varchar, poliza varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_emp varchar := id_empresa;
    v_pol varchar := poliza;
    h record;
    r record;
BEGIN
    SELECT * INTO h FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_pol;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'La póliza % no está actualizada.', v_pol;
    END IF;
    IF EXISTS (SELECT 1 FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol) THEN
        RAISE EXCEPTION 'La póliza % ya existe en captura.', v_pol;
    END IF;
    FOR r IN SELECT d.id_sucursal, d.id_cuentactb, d.debe, d.haber FROM polizasdet d
             WHERE d.id_empresa = v_emp AND d.poliza = v_pol LOOP
        PERFORM ctb_afecta_saldos(v_emp, coalesce(r.id_sucursal, ''), r.id_cuentactb, h.fecha, -r.debe, -r.haber);
    END LOOP;
    PERFORM pol_copia('polizas', 'polizascaptura', v_emp, v_pol);
    UPDATE polizascaptura pc SET estatus = 'AGREGAR', fum = now() WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol;
    PERFORM pol_copia('polizasdet', 'polizascapturadet', v_emp, v_pol);
    DELETE FROM polizasdet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol;
    DELETE FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_pol;
END $$;

-- Copy of a posted entry into capture under a new key, number, date and concept.
CREATE OR REPLACE FUNCTION sp_copiar_poliza(id_empresa varchar, poliza varchar, polizanueva varchar, numero int,
    fecha timestamp, concepto varchar, usuario varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_emp varchar := id_empresa; v_pol varchar := poliza; v_nva varchar := polizanueva;
    v_num int := numero; v_fec timestamp := fecha; v_con varchar := concepto; v_usu varchar := usuario;
BEGIN
    IF NOT EXISTS (SELECT 1 FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_pol) THEN
        RAISE EXCEPTION 'La póliza % no está actualizada.', v_pol;
    END IF;
    IF EXISTS (SELECT 1 FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_nva)
       OR EXISTS (SELECT 1 FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_nva) THEN
        RAISE EXCEPTION 'La póliza % ya existe.', v_nva;
    END IF;
    INSERT INTO polizascaptura (id_empresa, id_sucursal, fecha, serie, numero, poliza, periodo, renglones, concepto,
        debe, haber, usuario, fechacap, estatus, nomcheque, impcheque, cifra, fum, referencia, autonumsuc, folio_aclaracion)
    SELECT p.id_empresa, p.id_sucursal, v_fec, p.serie, v_num, v_nva, to_char(v_fec, 'YYYYMM'), p.renglones, v_con,
        p.debe, p.haber, v_usu, now(), 'AGREGAR', p.nomcheque, p.impcheque, p.cifra, now(),
        CASE WHEN p.referencia = p.poliza THEN v_nva ELSE p.referencia END, p.autonumsuc, p.folio_aclaracion
    FROM polizas p WHERE p.id_empresa = v_emp AND p.poliza = v_pol;
    INSERT INTO polizascapturadet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb,
        nomcuenta, concepto, id_cuentactb2, nomcuenta2, concepto2, debe, haber, referencia, autonumsuc, sublibro,
        tiposublibro, tbsublibro, nomsublibro)
    SELECT d.id_empresa, d.id_sucursal, v_fec, d.serie, v_num, v_nva, d.renglon, to_char(v_fec, 'YYYYMM'), d.id_cuentactb,
        d.nomcuenta, d.concepto, d.id_cuentactb2, d.nomcuenta2, d.concepto2, d.debe, d.haber,
        CASE WHEN d.referencia = d.poliza THEN v_nva ELSE d.referencia END, d.autonumsuc, d.sublibro,
        d.tiposublibro, d.tbsublibro, d.nomsublibro
    FROM polizasdet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol;
END $$;

-- Deleting a captured entry frees the movements it was generated from.
CREATE OR REPLACE FUNCTION sp_eliminarpolizacaptura(id_empresa varchar, poliza varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE v_emp varchar := id_empresa; v_pol varchar := poliza;
BEGIN
    DELETE FROM polizascapturadet d WHERE d.id_empresa = v_emp AND d.poliza = v_pol;
    DELETE FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'La póliza % no está en captura.', v_pol;
    END IF;
    PERFORM pol_reasigna_origen(v_pol, '');
END $$;

-- Header changes of a captured entry; a new date gives a new key, which its lines and
-- movements follow.
CREATE OR REPLACE FUNCTION conta_modificar_poliza_captura(polizaant varchar, poliza varchar, fecha timestamp,
    concepto varchar, nomcheque varchar, impcheque numeric, cifra numeric, referencia varchar, autonumsuc varchar,
    usuario varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_ant varchar := polizaant; v_pol varchar := poliza; v_fec timestamp := fecha;
BEGIN
    IF v_pol <> v_ant AND EXISTS (SELECT 1 FROM polizascaptura pc WHERE pc.poliza = v_pol) THEN
        RAISE EXCEPTION 'La póliza % ya existe en captura.', v_pol;
    END IF;
    UPDATE polizascaptura pc SET poliza = v_pol, fecha = v_fec, periodo = to_char(v_fec, 'YYYYMM'),
        concepto = conta_modificar_poliza_captura.concepto, nomcheque = conta_modificar_poliza_captura.nomcheque,
        impcheque = conta_modificar_poliza_captura.impcheque, cifra = conta_modificar_poliza_captura.cifra,
        referencia = conta_modificar_poliza_captura.referencia, autonumsuc = conta_modificar_poliza_captura.autonumsuc,
        usuario = conta_modificar_poliza_captura.usuario, fum = now()
    WHERE pc.poliza = v_ant;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'La póliza % no está en captura.', v_ant;
    END IF;
    UPDATE polizascapturadet d SET poliza = v_pol, fecha = v_fec, periodo = to_char(v_fec, 'YYYYMM') WHERE d.poliza = v_ant;
    IF v_pol <> v_ant THEN
        PERFORM pol_reasigna_origen(v_ant, v_pol);
    END IF;
END $$;

-- One imported line of a captured entry; date, series and number come from the entry's header,
-- the account's name from the chart when the workbook leaves it blank.
CREATE OR REPLACE FUNCTION conta_sp_importarpolizacaptura(id_empresa varchar, id_sucursal varchar, poliza varchar,
    renglon int, id_cuentactb varchar, nomcuenta varchar, debe numeric, haber numeric, concepto varchar,
    referencia varchar, sublibro varchar, nomsublibro varchar) RETURNS void LANGUAGE plpgsql AS $$
DECLARE
    v_emp varchar := id_empresa; v_pol varchar := poliza; v_cta varchar := id_cuentactb; h record;
BEGIN
    SELECT * INTO h FROM polizascaptura pc WHERE pc.id_empresa = v_emp AND pc.poliza = v_pol;
    IF NOT FOUND THEN
        RAISE EXCEPTION 'La póliza % no está en captura.', v_pol;
    END IF;
    INSERT INTO polizascapturadet (id_empresa, id_sucursal, fecha, serie, numero, poliza, renglon, periodo, id_cuentactb,
        nomcuenta, concepto, debe, haber, referencia, autonumsuc, sublibro, tiposublibro, tbsublibro, nomsublibro)
    VALUES (v_emp, conta_sp_importarpolizacaptura.id_sucursal, h.fecha, h.serie, h.numero, v_pol,
        conta_sp_importarpolizacaptura.renglon, h.periodo, v_cta,
        coalesce(nullif(conta_sp_importarpolizacaptura.nomcuenta, ''),
                 (SELECT c.nombre FROM cuentasctb c WHERE c.id_empresa = v_emp AND c.id_cuentactb = v_cta), ''),
        coalesce(conta_sp_importarpolizacaptura.concepto, ''), coalesce(conta_sp_importarpolizacaptura.debe, 0),
        coalesce(conta_sp_importarpolizacaptura.haber, 0), coalesce(conta_sp_importarpolizacaptura.referencia, ''),
        h.autonumsuc, coalesce(conta_sp_importarpolizacaptura.sublibro, ''),
        CASE WHEN coalesce(conta_sp_importarpolizacaptura.sublibro, '') NOT IN ('', '0') THEN 'Empleados' ELSE '' END,
        CASE WHEN coalesce(conta_sp_importarpolizacaptura.sublibro, '') NOT IN ('', '0') THEN 'NomEmpleados' ELSE '' END,
        coalesce(conta_sp_importarpolizacaptura.nomsublibro, ''));
END $$;
