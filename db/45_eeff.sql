-- Financial statements (menu group EDOS FINANCIEROS): statement layouts with their concepts and
-- accounts, the cash-flow concepts with the accounts of each treasury form, the monthly cash-flow
-- budget, and the procedures those screens call.
CREATE SCHEMA IF NOT EXISTS eeff;
CREATE SCHEMA IF NOT EXISTS bal;

-- Statement layouts; a deleted one keeps its rows with estatus 0.
CREATE SEQUENCE IF NOT EXISTS eeff.folio_reportesctb;
CREATE TABLE IF NOT EXISTS eeff.ReportesCtb (
    id_reportecontable varchar(10) PRIMARY KEY DEFAULT lpad(nextval('eeff.folio_reportesctb')::text, 4, '0'),
    reportecontable varchar(150) NOT NULL,
    estatus smallint NOT NULL DEFAULT 1,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- Concepts (lines) of a layout for a company. Operacion S/R: the concept adds to / subtracts from the
-- concept named in ref (its parent); tf T... marks a total line, X a line that is not shown.
-- FrmRptEEFF reads the company as id_empresax.
CREATE SEQUENCE IF NOT EXISTS eeff.folio_conceptosctb;
CREATE TABLE IF NOT EXISTS eeff.ReporteConceptosCtb (
    id_conceptoctb varchar(10) PRIMARY KEY DEFAULT lpad(nextval('eeff.folio_conceptosctb')::text, 5, '0'),
    id_empresa varchar(5) NOT NULL,
    id_empresax varchar(5) GENERATED ALWAYS AS (id_empresa) STORED,
    id_reportecontable varchar(10) NOT NULL,
    conceptoctb varchar(150) NOT NULL,
    operacion varchar(1) NOT NULL DEFAULT 'S',
    orden int NOT NULL DEFAULT 1,
    ref varchar(10),
    tf varchar(5) NOT NULL DEFAULT '',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

-- Accounts of a concept, for a branch or TODAS. Operacion S/R: the account adds to / subtracts from
-- the concept; referencia: which figure of the account counts (MOVTO, SALDO_DEUDOR, DEBE, ... as
-- FrmRptEEFF reads them). The statement screen reads the branch as id_sucurssal.
CREATE TABLE IF NOT EXISTS eeff.ReportesCtasCtb (
    id_empresa varchar(5) NOT NULL,
    id_reportectb varchar(10) NOT NULL,
    id_conceptoctb varchar(10) NOT NULL,
    id_cuentactb varchar(30) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT 'TODAS',
    id_sucurssal varchar(5) GENERATED ALWAYS AS (id_sucursal) STORED,
    operacion varchar(1) NOT NULL DEFAULT 'S',
    referencia varchar(20) NOT NULL DEFAULT 'MOVTO',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (id_empresa, id_reportectb, id_conceptoctb, id_cuentactb, id_sucursal)
);

-- Notes of a statement's figure (concept, year, month), shown as tooltips by FrmRptEEFF.
CREATE TABLE IF NOT EXISTS bal.NotasReporte (
    id_empresa varchar(5) NOT NULL,
    id_reportecontable varchar(10) NOT NULL,
    id_conceptoctb varchar(10) NOT NULL,
    ejercicio int NOT NULL,
    mes int NOT NULL,
    nota varchar(500) NOT NULL DEFAULT ''
);

-- Cash-flow concepts of a company (INGRESOS/EGRESOS) and the accounts that each treasury form
-- (RegistroCobranza, SolPago, SolOtrosMovtos, TrasCtaBancos) carries to the concept.
CREATE TABLE IF NOT EXISTS eeff.Flujo_Rpt_Conceptos (
    id_concepto serial PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    concepto varchar(150) NOT NULL,
    clasificacion varchar(10) NOT NULL DEFAULT 'INGRESOS',
    orden int NOT NULL DEFAULT 1,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now()
);

CREATE TABLE IF NOT EXISTS eeff.Flujo_Rpt_ConceptosDet (
    id_empresa varchar(5) NOT NULL,
    id_concepto int NOT NULL,
    forma varchar(20) NOT NULL,
    id_cuenta int NOT NULL,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (id_empresa, id_concepto, forma, id_cuenta)
);

-- The accounts a cash-flow concept lists are the chart's accounts, by a number of their own.
ALTER TABLE CuentasCtb ADD COLUMN IF NOT EXISTS id_cuenta serial;

-- Monthly cash-flow budget of a company and year (CAPTURA until ACTUALIZADO) and its amounts by concept.
CREATE TABLE IF NOT EXISTS eeff.FlujoPresupuesto (
    movimiento varchar(20) PRIMARY KEY,
    id_empresa varchar(5) NOT NULL,
    ejercicio int NOT NULL,
    estatus varchar(15) NOT NULL DEFAULT 'CAPTURA',
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    UNIQUE (id_empresa, ejercicio)
);

CREATE TABLE IF NOT EXISTS eeff.FlujoPresupuestoDet (
    movimiento varchar(20) NOT NULL,
    id_concepto int NOT NULL,
    enero numeric(18,2) NOT NULL DEFAULT 0, febrero numeric(18,2) NOT NULL DEFAULT 0, marzo numeric(18,2) NOT NULL DEFAULT 0,
    abril numeric(18,2) NOT NULL DEFAULT 0, mayo numeric(18,2) NOT NULL DEFAULT 0, junio numeric(18,2) NOT NULL DEFAULT 0,
    julio numeric(18,2) NOT NULL DEFAULT 0, agosto numeric(18,2) NOT NULL DEFAULT 0, septiembre numeric(18,2) NOT NULL DEFAULT 0,
    octubre numeric(18,2) NOT NULL DEFAULT 0, noviembre numeric(18,2) NOT NULL DEFAULT 0, diciembre numeric(18,2) NOT NULL DEFAULT 0,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (movimiento, id_concepto)
);

-- ##### Layouts, concepts and accounts (FrmAbcEdosFinancieros, FrmAbcEdosFinConceptos, FrmAbcEdosFinancierosCtas) #####

CREATE OR REPLACE FUNCTION sp_insertarepctb(reportecontable varchar, id_usuario varchar)
RETURNS TABLE (ierror int, msg text, id varchar) LANGUAGE plpgsql AS $$
DECLARE nuevo varchar;
BEGIN
    IF trim(coalesce($1, '')) = '' OR EXISTS (SELECT 1 FROM eeff.reportesctb r WHERE upper(r.reportecontable) = upper(trim($1)) AND r.estatus = 1) THEN
        RETURN QUERY SELECT 1, 'El reporte ' || coalesce($1, '') || ' ya existe o no tiene nombre', ''::varchar;
        RETURN;
    END IF;
    INSERT INTO eeff.reportesctb (reportecontable, id_usuario) VALUES (trim($1), coalesce($2, '')) RETURNING id_reportecontable INTO nuevo;
    RETURN QUERY SELECT 0, 'Reporte ' || nuevo || ' agregado', nuevo;
END $$;

CREATE OR REPLACE FUNCTION sp_modificarepctb(id_reportecontable varchar, reportecontable varchar, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    UPDATE eeff.reportesctb r SET reportecontable = trim($2), id_usuario = coalesce($3, ''), fum = now()
    WHERE r.id_reportecontable = $1 AND r.estatus = 1 AND trim(coalesce($2, '')) <> '';
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'El reporte ' || coalesce($1, '') || ' no existe o el nombre esta vacio';
    ELSE
        RETURN QUERY SELECT 0, 'Reporte modificado';
    END IF;
END $$;

CREATE OR REPLACE FUNCTION sp_eliminarepctb(id_reportecontable varchar, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    UPDATE eeff.reportesctb r SET estatus = 0, id_usuario = coalesce($2, ''), fum = now() WHERE r.id_reportecontable = $1 AND r.estatus = 1;
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'El reporte ' || coalesce($1, '') || ' no existe';
    ELSE
        RETURN QUERY SELECT 0, 'Reporte eliminado';
    END IF;
END $$;

-- Adds a concept to a layout (id_conceptoctb blank) or changes it; an order of 0 or less takes the next one.
CREATE OR REPLACE FUNCTION sp_insertaconrepedoctb(id_empresa varchar, id_conceptoctb varchar, conceptoctb varchar,
    id_reportecontable varchar, operacion varchar, orden int, id_usuario varchar)
RETURNS TABLE (id varchar, msg text, ierror int) LANGUAGE plpgsql AS $$
DECLARE nuevo varchar; siguiente int;
BEGIN
    IF NOT EXISTS (SELECT 1 FROM eeff.reportesctb r WHERE r.id_reportecontable = $4 AND r.estatus = 1) THEN
        RETURN QUERY SELECT ''::varchar, 'El reporte ' || coalesce($4, '') || ' no existe', 1;
        RETURN;
    END IF;
    SELECT coalesce(max(c.orden), 0) + 1 INTO siguiente FROM eeff.reporteconceptosctb c WHERE c.id_empresa = $1 AND c.id_reportecontable = $4;
    IF trim(coalesce($2, '')) = '' THEN
        INSERT INTO eeff.reporteconceptosctb (id_empresa, id_reportecontable, conceptoctb, operacion, orden, id_usuario)
        VALUES ($1, $4, trim($3), upper(left(coalesce($5, 'S'), 1)), CASE WHEN coalesce($6, 0) > 0 THEN $6 ELSE siguiente END, coalesce($7, ''))
        RETURNING reporteconceptosctb.id_conceptoctb INTO nuevo;
    ELSE
        UPDATE eeff.reporteconceptosctb c SET conceptoctb = trim($3), operacion = upper(left(coalesce($5, 'S'), 1)),
            orden = CASE WHEN coalesce($6, 0) > 0 THEN $6 ELSE c.orden END, id_usuario = coalesce($7, ''), fum = now()
        WHERE c.id_conceptoctb = trim($2) AND c.id_empresa = $1 AND c.id_reportecontable = $4
        RETURNING c.id_conceptoctb INTO nuevo;
        IF nuevo IS NULL THEN
            RETURN QUERY SELECT ''::varchar, 'El concepto ' || $2 || ' no existe', 1;
            RETURN;
        END IF;
    END IF;
    RETURN QUERY SELECT nuevo, 'Concepto ' || nuevo || ' guardado', 0;
END $$;

-- Deletes a concept with its accounts; the concepts that added to it become top concepts.
CREATE OR REPLACE FUNCTION sp_eliminaconrepedoctb(id_empresa varchar, id_reportecontable varchar, id_conceptoctb varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM eeff.reportesctasctb a WHERE a.id_empresa = $1 AND a.id_reportectb = $2 AND a.id_conceptoctb = $3;
    UPDATE eeff.reporteconceptosctb c SET ref = NULL WHERE c.ref = $3;
    DELETE FROM eeff.reporteconceptosctb c WHERE c.id_empresa = $1 AND c.id_reportecontable = $2 AND c.id_conceptoctb = $3;
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'El concepto ' || coalesce($3, '') || ' no existe';
    ELSE
        RETURN QUERY SELECT 0, 'Concepto eliminado';
    END IF;
END $$;

CREATE OR REPLACE FUNCTION sp_insertactasrepedoctb(id_empresa varchar, id_sucursal varchar, id_reportectb varchar, id_conceptoctb varchar,
    id_cuentactb varchar, operacion varchar, referencia varchar, id_usuario varchar)
RETURNS TABLE (cuenta varchar, msg text, ierror int) LANGUAGE plpgsql AS $$
BEGIN
    IF NOT EXISTS (SELECT 1 FROM cuentasctb c WHERE c.id_empresa = $1 AND c.id_cuentactb = trim($5)) THEN
        RETURN QUERY SELECT $5, 'La cuenta ' || coalesce($5, '') || ' no existe', 1;
        RETURN;
    END IF;
    IF NOT EXISTS (SELECT 1 FROM eeff.reporteconceptosctb c WHERE c.id_empresa = $1 AND c.id_reportecontable = $3 AND c.id_conceptoctb = $4) THEN
        RETURN QUERY SELECT $5, 'El concepto ' || coalesce($4, '') || ' no existe', 1;
        RETURN;
    END IF;
    IF EXISTS (SELECT 1 FROM eeff.reportesctasctb a WHERE a.id_empresa = $1 AND a.id_reportectb = $3 AND a.id_conceptoctb = $4
               AND a.id_cuentactb = trim($5) AND a.id_sucursal = coalesce(nullif(trim($2), ''), 'TODAS')) THEN
        RETURN QUERY SELECT $5, 'La cuenta ' || $5 || ' ya esta en el concepto', 2;
        RETURN;
    END IF;
    INSERT INTO eeff.reportesctasctb (id_empresa, id_reportectb, id_conceptoctb, id_cuentactb, id_sucursal, operacion, referencia, id_usuario)
    VALUES ($1, $3, $4, trim($5), coalesce(nullif(trim($2), ''), 'TODAS'), upper(left(coalesce(nullif($6, ''), 'S'), 1)),
            upper(coalesce(nullif($7, ''), 'MOVTO')), coalesce($8, ''));
    RETURN QUERY SELECT $5, 'Cuenta agregada', 0;
END $$;

CREATE OR REPLACE FUNCTION sp_eliminactasrepedoctb(id_empresa varchar, id_sucursal varchar, id_reportectb varchar, id_conceptoctb varchar, id_cuentactb varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    DELETE FROM eeff.reportesctasctb a WHERE a.id_empresa = $1 AND a.id_sucursal = $2 AND a.id_reportectb = $3
        AND a.id_conceptoctb = $4 AND a.id_cuentactb = $5;
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'La cuenta ' || coalesce($5, '') || ' no esta en el concepto';
    ELSE
        RETURN QUERY SELECT 0, 'Cuenta eliminada';
    END IF;
END $$;

-- ##### Cash-flow concepts (eeff_RptFlujoConceptos) #####

CREATE OR REPLACE FUNCTION eeff.nombre_forma(forma int) RETURNS varchar LANGUAGE sql IMMUTABLE AS $$
    SELECT (ARRAY['RegistroCobranza', 'SolPago', 'SolOtrosMovtos', 'TrasCtaBancos'])[forma]::varchar
$$;

-- accion 1 adds, 2 changes, 3 deletes (with its accounts) a concept; an order of 0 or less takes the next one.
CREATE OR REPLACE FUNCTION eeff.spr_flujo_abcconceptos(id_empresa varchar, id_concepto varchar, concepto varchar,
    clasificacion varchar, orden varchar, accion int, id_usuario varchar)
RETURNS TABLE (ierror int, msg text, id int) LANGUAGE plpgsql AS $$
DECLARE clave int := nullif(trim(coalesce($2, '')), '')::int; posicion int := nullif(trim(coalesce($5, '')), '')::int; hecho int;
BEGIN
    IF $6 IN (1, 2) AND trim(coalesce($3, '')) = '' THEN
        RETURN QUERY SELECT 1, 'El concepto no tiene nombre', clave;
        RETURN;
    END IF;
    IF coalesce(posicion, 0) <= 0 THEN
        SELECT coalesce(max(c.orden), 0) + 1 INTO posicion FROM eeff.flujo_rpt_conceptos c WHERE c.id_empresa = $1;
    END IF;
    IF $6 = 1 THEN
        INSERT INTO eeff.flujo_rpt_conceptos (id_empresa, concepto, clasificacion, orden, id_usuario)
        VALUES ($1, trim($3), upper(coalesce(nullif(trim($4), ''), 'EGRESOS')), posicion, coalesce($7, ''))
        RETURNING flujo_rpt_conceptos.id_concepto INTO hecho;
    ELSIF $6 = 2 THEN
        UPDATE eeff.flujo_rpt_conceptos c SET concepto = trim($3), clasificacion = upper(coalesce(nullif(trim($4), ''), c.clasificacion)),
            orden = posicion, id_usuario = coalesce($7, ''), fum = now()
        WHERE c.id_empresa = $1 AND c.id_concepto = clave RETURNING c.id_concepto INTO hecho;
    ELSIF $6 = 3 THEN
        DELETE FROM eeff.flujo_rpt_conceptosdet d WHERE d.id_empresa = $1 AND d.id_concepto = clave;
        DELETE FROM eeff.flujo_rpt_conceptos c WHERE c.id_empresa = $1 AND c.id_concepto = clave RETURNING c.id_concepto INTO hecho;
    END IF;
    IF hecho IS NULL THEN
        RETURN QUERY SELECT 1, 'El concepto ' || coalesce($2, '') || ' no existe', clave;
    ELSE
        RETURN QUERY SELECT 0, 'Concepto ' || hecho || ' guardado', hecho;
    END IF;
END $$;

-- The company's postable accounts for a concept and form: asignada 1 those carried to the concept,
-- 0 those the form carries to no concept yet.
CREATE OR REPLACE FUNCTION eeff.spr_flujo_listarconceptosdet(id_empresa varchar, id_concepto int, forma int)
RETURNS TABLE (id_cuenta int, cuenta varchar, nombre varchar, asignada int) LANGUAGE sql STABLE AS $$
    SELECT c.id_cuenta, c.id_cuentactb, c.nombre,
           CASE WHEN EXISTS (SELECT 1 FROM eeff.flujo_rpt_conceptosdet d WHERE d.id_empresa = $1 AND d.id_concepto = $2
                             AND d.forma = eeff.nombre_forma($3) AND d.id_cuenta = c.id_cuenta) THEN 1 ELSE 0 END
    FROM cuentasctb c
    WHERE c.id_empresa = $1 AND c.afectable = 'SI'
      AND NOT EXISTS (SELECT 1 FROM eeff.flujo_rpt_conceptosdet d WHERE d.id_empresa = $1 AND d.id_concepto <> $2
                      AND d.forma = eeff.nombre_forma($3) AND d.id_cuenta = c.id_cuenta)
    ORDER BY c.id_cuentactb
$$;

-- Replaces the accounts (comma-separated id_cuenta) that a form carries to a concept.
CREATE OR REPLACE FUNCTION eeff.spr_flujo_actualizaconceptosdet(id_empresa varchar, id_concepto int, forma int, cuentas varchar, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    IF eeff.nombre_forma($3) IS NULL OR NOT EXISTS (SELECT 1 FROM eeff.flujo_rpt_conceptos c WHERE c.id_empresa = $1 AND c.id_concepto = $2) THEN
        RETURN QUERY SELECT 1, 'El concepto ' || $2 || ' o la forma ' || $3 || ' no existen';
        RETURN;
    END IF;
    DELETE FROM eeff.flujo_rpt_conceptosdet d WHERE d.id_empresa = $1 AND d.id_concepto = $2 AND d.forma = eeff.nombre_forma($3);
    INSERT INTO eeff.flujo_rpt_conceptosdet (id_empresa, id_concepto, forma, id_cuenta, id_usuario)
    SELECT DISTINCT $1, $2, eeff.nombre_forma($3), t::int, coalesce($5, '')
    FROM unnest(string_to_array(coalesce($4, ''), ',')) t WHERE trim(t) <> '';
    RETURN QUERY SELECT 0, 'Cuentas actualizadas';
END $$;

-- ##### Cash-flow budget (eeff_PresupuestoFlujo) #####

-- A new budget for the company's year; cargaanterior True copies the amounts of the previous year's budget.
CREATE OR REPLACE FUNCTION conta_spr_flujo_insertapresupuesto(id_empresa varchar, ejercicio int, cargaanterior varchar, id_usuario varchar)
RETURNS TABLE (movimiento varchar, ierror int, msg text) LANGUAGE plpgsql AS $$
DECLARE nuevo varchar := 'PF' || trim($1) || '-' || $2; anterior varchar;
BEGIN
    IF EXISTS (SELECT 1 FROM eeff.flujopresupuesto p WHERE p.id_empresa = $1 AND p.ejercicio = $2) THEN
        RETURN QUERY SELECT ''::varchar, 1, 'Ya existe el presupuesto de flujo del ejercicio ' || $2;
        RETURN;
    END IF;
    INSERT INTO eeff.flujopresupuesto (movimiento, id_empresa, ejercicio, id_usuario) VALUES (nuevo, $1, $2, coalesce($4, ''));
    SELECT p.movimiento INTO anterior FROM eeff.flujopresupuesto p WHERE p.id_empresa = $1 AND p.ejercicio = $2 - 1;
    INSERT INTO eeff.flujopresupuestodet (movimiento, id_concepto, enero, febrero, marzo, abril, mayo, junio, julio, agosto,
        septiembre, octubre, noviembre, diciembre, id_usuario)
    SELECT nuevo, c.id_concepto, coalesce(a.enero, 0), coalesce(a.febrero, 0), coalesce(a.marzo, 0), coalesce(a.abril, 0),
           coalesce(a.mayo, 0), coalesce(a.junio, 0), coalesce(a.julio, 0), coalesce(a.agosto, 0), coalesce(a.septiembre, 0),
           coalesce(a.octubre, 0), coalesce(a.noviembre, 0), coalesce(a.diciembre, 0), coalesce($4, '')
    FROM eeff.flujo_rpt_conceptos c
    LEFT JOIN eeff.flujopresupuestodet a ON a.movimiento = anterior AND a.id_concepto = c.id_concepto AND upper($3) IN ('TRUE', '1', 'SI')
    WHERE c.id_empresa = $1;
    RETURN QUERY SELECT nuevo, 0, 'Presupuesto ' || nuevo || ' registrado';
END $$;

-- Budgets of the company (anio 0 = every year) with their yearly income and expense totals.
CREATE OR REPLACE FUNCTION conta_spr_flujo_mostrarpresupuesto(id_empresa varchar, anio int)
RETURNS TABLE (movimiento varchar, ejercicio int, estatus varchar, ingresos numeric, egresos numeric, fum timestamp, id_usuario varchar)
LANGUAGE sql STABLE AS $$
    SELECT p.movimiento, p.ejercicio, p.estatus,
           coalesce(sum(CASE WHEN c.clasificacion = 'INGRESOS' THEN d.enero + d.febrero + d.marzo + d.abril + d.mayo + d.junio + d.julio
                + d.agosto + d.septiembre + d.octubre + d.noviembre + d.diciembre END), 0),
           coalesce(sum(CASE WHEN c.clasificacion <> 'INGRESOS' THEN d.enero + d.febrero + d.marzo + d.abril + d.mayo + d.junio + d.julio
                + d.agosto + d.septiembre + d.octubre + d.noviembre + d.diciembre END), 0),
           p.fum, p.id_usuario
    FROM eeff.flujopresupuesto p
    LEFT JOIN eeff.flujopresupuestodet d ON d.movimiento = p.movimiento
    LEFT JOIN eeff.flujo_rpt_conceptos c ON c.id_concepto = d.id_concepto
    WHERE p.id_empresa = $1 AND ($2 = 0 OR p.ejercicio = $2)
    GROUP BY p.movimiento, p.ejercicio, p.estatus, p.fum, p.id_usuario
    ORDER BY p.ejercicio DESC
$$;

-- Every cash-flow concept of the budget's company with its twelve amounts (0 when not budgeted yet).
CREATE OR REPLACE FUNCTION conta_spr_flujo_mostrarpresupuestodet(mov varchar)
RETURNS TABLE (movimiento varchar, id_concepto int, concepto varchar, id_grupo int, grupo varchar, tipo varchar,
    enero numeric, febrero numeric, marzo numeric, abril numeric, mayo numeric, junio numeric, julio numeric, agosto numeric,
    septiembre numeric, octubre numeric, noviembre numeric, diciembre numeric, id_usuario varchar, fum timestamp)
LANGUAGE sql STABLE AS $$
    SELECT p.movimiento, c.id_concepto, c.concepto, CASE WHEN c.clasificacion = 'INGRESOS' THEN 1 ELSE 2 END, c.clasificacion,
           CASE WHEN c.clasificacion = 'INGRESOS' THEN 'I' ELSE 'E' END::varchar,
           coalesce(d.enero, 0), coalesce(d.febrero, 0), coalesce(d.marzo, 0), coalesce(d.abril, 0), coalesce(d.mayo, 0),
           coalesce(d.junio, 0), coalesce(d.julio, 0), coalesce(d.agosto, 0), coalesce(d.septiembre, 0), coalesce(d.octubre, 0),
           coalesce(d.noviembre, 0), coalesce(d.diciembre, 0), coalesce(d.id_usuario, p.id_usuario), coalesce(d.fum, p.fum)
    FROM eeff.flujopresupuesto p
    JOIN eeff.flujo_rpt_conceptos c ON c.id_empresa = p.id_empresa
    LEFT JOIN eeff.flujopresupuestodet d ON d.movimiento = p.movimiento AND d.id_concepto = c.id_concepto
    WHERE p.movimiento = $1
    ORDER BY c.clasificacion DESC, c.orden, c.id_concepto
$$;

-- Sets a concept's amount for a month (1..12) of a budget still in CAPTURA.
CREATE OR REPLACE FUNCTION conta_spr_flujopresupestoxconcepto(movimiento varchar, id_concepto int, mes int, presupuesto numeric, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
DECLARE meses text[] := ARRAY['enero','febrero','marzo','abril','mayo','junio','julio','agosto','septiembre','octubre','noviembre','diciembre'];
BEGIN
    IF NOT EXISTS (SELECT 1 FROM eeff.flujopresupuesto p WHERE p.movimiento = $1 AND p.estatus = 'CAPTURA') THEN
        RETURN QUERY SELECT 1, 'El presupuesto ' || coalesce($1, '') || ' no existe o ya no esta en captura';
        RETURN;
    END IF;
    IF coalesce($3, 0) NOT BETWEEN 1 AND 12 OR NOT EXISTS (SELECT 1 FROM eeff.flujo_rpt_conceptos c WHERE c.id_concepto = $2) THEN
        RETURN QUERY SELECT 1, 'El concepto ' || coalesce($2::text, '') || ' o el mes ' || coalesce($3::text, '') || ' no son validos';
        RETURN;
    END IF;
    INSERT INTO eeff.flujopresupuestodet (movimiento, id_concepto, id_usuario) VALUES ($1, $2, coalesce($5, '')) ON CONFLICT DO NOTHING;
    EXECUTE format('UPDATE eeff.flujopresupuestodet SET %I = $3, id_usuario = $4, fum = now() WHERE movimiento = $1 AND id_concepto = $2', meses[$3])
        USING $1, $2, coalesce($4, 0), coalesce($5, '');
    RETURN QUERY SELECT 0, 'Presupuesto registrado';
END $$;

-- Closes a budget in CAPTURA (ACTUALIZADO); it can no longer be changed.
CREATE OR REPLACE FUNCTION conta_spr_flujo_actualizapresupuesto(movimiento varchar, id_usuario varchar)
RETURNS TABLE (ierror int, msg text) LANGUAGE plpgsql AS $$
BEGIN
    UPDATE eeff.flujopresupuesto p SET estatus = 'ACTUALIZADO', id_usuario = coalesce($2, ''), fum = now()
    WHERE p.movimiento = $1 AND p.estatus = 'CAPTURA';
    IF NOT FOUND THEN
        RETURN QUERY SELECT 1, 'El movimiento ' || coalesce($1, '') || ' no existe o ya fue actualizado';
    ELSE
        RETURN QUERY SELECT 0, 'Movimiento actualizado';
    END IF;
END $$;

-- Name and RFC of a customer.
CREATE OR REPLACE FUNCTION cli_sp_traerdatosxcliente(cliente varchar)
RETURNS TABLE (id_cliente varchar, nombre varchar, rfc varchar) LANGUAGE sql STABLE AS $$
    SELECT c.id_cliente, c.nombre, c.rfc FROM clientes c WHERE c.id_cliente = trim($1)
$$;

-- A budget as its report shows it: concept, group and the twelve months with the year's total.
CREATE OR REPLACE FUNCTION cli_sp_rpt_proycob(id_empresa varchar, mov varchar)
RETURNS TABLE (movimiento varchar, ejercicio int, concepto varchar, grupo varchar,
    enero numeric, febrero numeric, marzo numeric, abril numeric, mayo numeric, junio numeric, julio numeric, agosto numeric,
    septiembre numeric, octubre numeric, noviembre numeric, diciembre numeric, total numeric) LANGUAGE sql STABLE AS $$
    SELECT d.movimiento, p.ejercicio, d.concepto, d.grupo, d.enero, d.febrero, d.marzo, d.abril, d.mayo, d.junio, d.julio, d.agosto,
           d.septiembre, d.octubre, d.noviembre, d.diciembre,
           d.enero + d.febrero + d.marzo + d.abril + d.mayo + d.junio + d.julio + d.agosto + d.septiembre + d.octubre + d.noviembre + d.diciembre
    FROM conta_spr_flujo_mostrarpresupuestodet($2) d
    JOIN eeff.flujopresupuesto p ON p.movimiento = d.movimiento AND p.id_empresa = $1
$$;
