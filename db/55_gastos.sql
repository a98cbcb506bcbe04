-- Expenses: budgets by branch or employee (frmPresupuestosGastos, FrmImporteExcelGastos), budgeted
-- litres (FrmLitrosPrespuestosGts), proration templates (frmCargarProrrateosGts) and the relation of
-- the ledger's fixed-asset records with the assets and expenses (FrmRelacionarActivosGastos).
-- A table-valued parameter arrives as JSON: an array of rows, each the array of its column values.
-- A procedure whose result set changes shape with its option returns a refcursor; the stand-in
-- answers the cursor's rows.
CREATE SCHEMA IF NOT EXISTS gto;
CREATE SCHEMA IF NOT EXISTS acf;

-- ---------------------------------------------------------------- budgets

-- One budget per year and type (SUCURSAL or EMPLEADO); its detail: the twelve months of each
-- subaccount and branch or employee (suc_emp).
CREATE TABLE IF NOT EXISTS PresupuestosGastos (
    id_presupuesto serial PRIMARY KEY,
    ejercicio int NOT NULL,
    tipo varchar(10) NOT NULL,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    UNIQUE (ejercicio, tipo)
);

CREATE TABLE IF NOT EXISTS PresupuestosGastosDet (
    id_presupuesto int NOT NULL REFERENCES PresupuestosGastos ON DELETE CASCADE,
    subcuenta varchar(30) NOT NULL,
    suc_emp varchar(20) NOT NULL,
    enero numeric(18,2) NOT NULL DEFAULT 0, febrero numeric(18,2) NOT NULL DEFAULT 0, marzo numeric(18,2) NOT NULL DEFAULT 0,
    abril numeric(18,2) NOT NULL DEFAULT 0, mayo numeric(18,2) NOT NULL DEFAULT 0, junio numeric(18,2) NOT NULL DEFAULT 0,
    julio numeric(18,2) NOT NULL DEFAULT 0, agosto numeric(18,2) NOT NULL DEFAULT 0, septiembre numeric(18,2) NOT NULL DEFAULT 0,
    octubre numeric(18,2) NOT NULL DEFAULT 0, noviembre numeric(18,2) NOT NULL DEFAULT 0, diciembre numeric(18,2) NOT NULL DEFAULT 0,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (id_presupuesto, subcuenta, suc_emp)
);

-- dbo.spr_consultaCargaPresupuestosGastos. opc 1: the budgets of the year and type with their
-- total; 2: a budget's detail (account, its group and name, the branch or employee and its name,
-- the months); 3 (branches) / 4 (employees): the workbook template to fill and import: the
-- subaccounts and branches or employees of the latest budget of the type that has detail, or else
-- one row per active branch or employee of the user's company, at zero.
CREATE OR REPLACE FUNCTION spr_consultacargapresupuestosgastos(ejercicio int, tipo varchar, idpresupuesto int DEFAULT 0,
    opc int DEFAULT 1, usuario varchar DEFAULT '') RETURNS refcursor LANGUAGE plpgsql AS $$
DECLARE
    c refcursor;
    emp varchar := coalesce((SELECT u.id_empresa FROM Gob_Usuarios u WHERE u.usuario = trim($5)), '');
    ultimo int := (SELECT p.id_presupuesto FROM PresupuestosGastos p WHERE p.tipo = upper(trim($2))
                   AND EXISTS (SELECT 1 FROM PresupuestosGastosDet d WHERE d.id_presupuesto = p.id_presupuesto)
                   ORDER BY p.ejercicio DESC LIMIT 1);
BEGIN
    IF $4 = 1 THEN
        OPEN c FOR SELECT p.id_presupuesto AS "Id", p.ejercicio AS "Ejercicio", p.tipo::varchar AS "Nivel",
            coalesce(sum(d.enero + d.febrero + d.marzo + d.abril + d.mayo + d.junio + d.julio + d.agosto + d.septiembre
                + d.octubre + d.noviembre + d.diciembre), 0) AS "Importe"
        FROM PresupuestosGastos p LEFT JOIN PresupuestosGastosDet d ON d.id_presupuesto = p.id_presupuesto
        WHERE p.ejercicio = $1 AND p.tipo = upper(trim($2))
        GROUP BY p.id_presupuesto, p.ejercicio, p.tipo ORDER BY p.id_presupuesto;
    ELSIF $4 = 2 THEN
        OPEN c FOR SELECT p.ejercicio AS "Ejercicio", coalesce(m.nombre, cc.id_mayor, '')::varchar AS "Agrupacion",
            p.tipo::varchar AS "Tipo", d.suc_emp::varchar AS "Suc_Emp",
            coalesce(CASE WHEN p.tipo = 'SUCURSAL' THEN s.nombre ELSE e.nombre END, '')::varchar AS "Nombre",
            d.subcuenta::varchar AS "Cuenta", coalesce(cc.nombre, '')::varchar AS "Concepto",
            d.enero AS "Enero", d.febrero AS "Febrero", d.marzo AS "Marzo", d.abril AS "Abril", d.mayo AS "Mayo", d.junio AS "Junio",
            d.julio AS "Julio", d.agosto AS "Agosto", d.septiembre AS "Septiembre", d.octubre AS "Octubre",
            d.noviembre AS "Noviembre", d.diciembre AS "Diciembre", d.id_usuario::varchar AS "Usuario", d.fum AS "Fum"
        FROM PresupuestosGastos p JOIN PresupuestosGastosDet d ON d.id_presupuesto = p.id_presupuesto
        LEFT JOIN CuentasCtb cc ON cc.id_empresa = emp AND cc.id_cuentactb = d.subcuenta
        LEFT JOIN CuentasCtb m ON m.id_empresa = emp AND m.id_cuentactb = cc.id_mayor AND m.id_cuentactb <> cc.id_cuentactb
        LEFT JOIN Sucursales s ON s.id_empresa = emp AND s.id_sucursal = d.suc_emp
        LEFT JOIN NomEmpleados e ON e.id_empresa = emp AND e.id_empleado = d.suc_emp
        WHERE p.id_presupuesto = $3
        ORDER BY d.subcuenta, d.suc_emp;
    ELSIF $4 IN (3, 4) THEN
        OPEN c FOR SELECT t.subcuenta::varchar AS "Subcuenta", t.suc_emp::varchar AS "Suc_Emp",
            coalesce(CASE WHEN $4 = 3 THEN s.nombre ELSE e.nombre END, '')::varchar AS "Nombre",
            coalesce(cc.nombre, '')::varchar AS "Concepto",
            0::numeric AS "Enero", 0::numeric AS "Febrero", 0::numeric AS "Marzo", 0::numeric AS "Abril", 0::numeric AS "Mayo",
            0::numeric AS "Junio", 0::numeric AS "Julio", 0::numeric AS "Agosto", 0::numeric AS "Septiembre",
            0::numeric AS "Octubre", 0::numeric AS "Noviembre", 0::numeric AS "Diciembre"
        FROM (SELECT d.subcuenta, d.suc_emp FROM PresupuestosGastosDet d WHERE d.id_presupuesto = ultimo
              UNION ALL
              SELECT '', x.id FROM (SELECT s.id_sucursal AS id FROM Sucursales s WHERE $4 = 3 AND s.id_empresa = emp AND s.estatus = 1
                                    UNION ALL
                                    SELECT e.id_empleado FROM NomEmpleados e WHERE $4 = 4 AND e.id_empresa = emp AND e.estatus = 1) x
              WHERE ultimo IS NULL) t
        LEFT JOIN CuentasCtb cc ON cc.id_empresa = emp AND cc.id_cuentactb = t.subcuenta
        LEFT JOIN Sucursales s ON s.id_empresa = emp AND s.id_sucursal = t.suc_emp
        LEFT JOIN NomEmpleados e ON e.id_empresa = emp AND e.id_empleado = t.suc_emp
        ORDER BY 1, 2;
    ELSE
        RAISE EXCEPTION 'Opcion no valida: %', $4;
    END IF;
    RETURN c;
END $$;

-- dbo.spr_CargaPresupuestosGastos. opc 1 creates the budget of the year and type (mitable is not
-- used); opc 2 replaces the detail of that budget (or of idpresupuesto) with the rows of mitable
-- (Subcuenta, Suc_Emp, Enero .. Diciembre; repeated pairs are added up). Returns the rows stored.
CREATE OR REPLACE FUNCTION spr_cargapresupuestosgastos(usuario varchar, idpresupuesto int, ejercicio int, tipose varchar,
    opc int, mitable json DEFAULT '[]')
RETURNS TABLE("IdPresupuesto" int, "Ejercicio" int, "Tipo" varchar, "Subcuenta" varchar, "Suc_Emp" varchar, "Importe" numeric)
LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE
    id int;
    t varchar := upper(trim($4));
BEGIN
    IF t NOT IN ('SUCURSAL', 'EMPLEADO') THEN
        RAISE EXCEPTION 'Tipo de presupuesto no valido: %', $4;
    END IF;
    IF $5 = 1 THEN
        IF EXISTS (SELECT 1 FROM PresupuestosGastos p WHERE p.ejercicio = $3 AND p.tipo = t) THEN
            RAISE EXCEPTION 'Ya existe el presupuesto % de %', $3, t;
        END IF;
        INSERT INTO PresupuestosGastos (ejercicio, tipo, id_usuario) VALUES ($3, t, coalesce($1, ''))
        RETURNING PresupuestosGastos.id_presupuesto INTO id;
        RETURN QUERY SELECT id, $3, t, ''::varchar, ''::varchar, 0::numeric;
    ELSIF $5 = 2 THEN
        SELECT p.id_presupuesto INTO id FROM PresupuestosGastos p
        WHERE (coalesce($2, 0) <> 0 AND p.id_presupuesto = $2) OR (coalesce($2, 0) = 0 AND p.ejercicio = $3 AND p.tipo = t);
        IF id IS NULL THEN
            RAISE EXCEPTION 'No existe el presupuesto % de %: crealo primero con Nuevo', $3, t;
        END IF;
        IF EXISTS (SELECT 1 FROM json_array_elements(coalesce($6, '[]')) r
                   WHERE coalesce(trim(r->>0), '') = '' OR coalesce(trim(r->>1), '') = '') THEN
            RAISE EXCEPTION 'Hay renglones sin subcuenta o sin sucursal/empleado';
        END IF;
        DELETE FROM PresupuestosGastosDet d WHERE d.id_presupuesto = id;
        INSERT INTO PresupuestosGastosDet (id_presupuesto, subcuenta, suc_emp, enero, febrero, marzo, abril, mayo, junio, julio,
            agosto, septiembre, octubre, noviembre, diciembre, id_usuario)
        SELECT id, trim(r->>0), trim(r->>1), sum(coalesce((r->>2)::numeric, 0)), sum(coalesce((r->>3)::numeric, 0)),
            sum(coalesce((r->>4)::numeric, 0)), sum(coalesce((r->>5)::numeric, 0)), sum(coalesce((r->>6)::numeric, 0)),
            sum(coalesce((r->>7)::numeric, 0)), sum(coalesce((r->>8)::numeric, 0)), sum(coalesce((r->>9)::numeric, 0)),
            sum(coalesce((r->>10)::numeric, 0)), sum(coalesce((r->>11)::numeric, 0)), sum(coalesce((r->>12)::numeric, 0)),
            sum(coalesce((r->>13)::numeric, 0)), coalesce($1, '')
        FROM json_array_elements(coalesce($6, '[]')) r GROUP BY trim(r->>0), trim(r->>1);
        RETURN QUERY SELECT d.id_presupuesto, $3, t, d.subcuenta, d.suc_emp, d.enero + d.febrero + d.marzo + d.abril + d.mayo
            + d.junio + d.julio + d.agosto + d.septiembre + d.octubre + d.noviembre + d.diciembre
        FROM PresupuestosGastosDet d WHERE d.id_presupuesto = id ORDER BY d.subcuenta, d.suc_emp;
    ELSE
        RAISE EXCEPTION 'Opcion no valida: %', $5;
    END IF;
END $$;

-- ---------------------------------------------------------------- budgeted litres

CREATE TABLE IF NOT EXISTS gto.LitrosPresupuesto (
    ejercicio int NOT NULL,
    empleado varchar(20) NOT NULL,
    mes int NOT NULL CHECK (mes BETWEEN 1 AND 12),
    litros numeric(18,2) NOT NULL DEFAULT 0,
    fum timestamp NOT NULL DEFAULT now(),
    PRIMARY KEY (ejercicio, empleado, mes)
);

-- gto.CargaConsultaLitrosPresupuesto. Opc 2 first stores the litres of meses (month number,
-- litres) of the employee; both options answer the employee's litres of the year, month by month
-- (no row when none were budgeted).
CREATE OR REPLACE FUNCTION gto.cargaconsultalitrospresupuesto(ejercicio int, empleado varchar DEFAULT '', opc int DEFAULT 1, meses json DEFAULT '[]')
RETURNS TABLE("Empleado" varchar, "Enero_Litros" numeric, "Febrero_Litros" numeric, "Marzo_Litros" numeric,
    "Abril_Litros" numeric, "Mayo_Litros" numeric, "Junio_Litros" numeric, "Julio_Litros" numeric, "Agosto_Litros" numeric,
    "Septiembre_Litros" numeric, "Octubre_Litros" numeric, "Noviembre_Litros" numeric, "Diciembre_Litros" numeric)
LANGUAGE plpgsql AS $$
#variable_conflict use_column
BEGIN
    IF $3 = 2 AND coalesce(trim($2), '') = '' THEN
        RAISE EXCEPTION 'Falta el empleado de los litros a guardar';
    ELSIF $3 = 2 THEN
        INSERT INTO gto.LitrosPresupuesto AS l (ejercicio, empleado, mes, litros)
        SELECT $1, trim($2), (r->>0)::int, coalesce(nullif(replace(trim(r->>1), ',', ''), '')::numeric, 0)
        FROM json_array_elements(coalesce($4, '[]')) r
        ON CONFLICT (ejercicio, empleado, mes) DO UPDATE SET litros = excluded.litros, fum = now();
    END IF;
    RETURN QUERY SELECT l.empleado::varchar,
        coalesce(sum(l.litros) FILTER (WHERE l.mes = 1), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 2), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 3), 0),
        coalesce(sum(l.litros) FILTER (WHERE l.mes = 4), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 5), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 6), 0),
        coalesce(sum(l.litros) FILTER (WHERE l.mes = 7), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 8), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 9), 0),
        coalesce(sum(l.litros) FILTER (WHERE l.mes = 10), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 11), 0), coalesce(sum(l.litros) FILTER (WHERE l.mes = 12), 0)
    FROM gto.LitrosPresupuesto l WHERE l.ejercicio = $1 AND l.empleado = trim($2) GROUP BY l.empleado;
END $$;

-- ---------------------------------------------------------------- proration templates

-- A template spreads an expense by percentages: agrupacion 1 GLOBAL, 2 VENDEDORES (over expense
-- concepts), 3 ZONAS (over branches); clave names the salesman or zone. Its detail is by year.
CREATE TABLE IF NOT EXISTS gto.PlantillaProrrateos (
    id_plantilla serial PRIMARY KEY,
    agrupacion int NOT NULL CHECK (agrupacion BETWEEN 1 AND 3),
    clave varchar(20) NOT NULL,
    nombre varchar(150) NOT NULL DEFAULT '',
    estatus smallint NOT NULL DEFAULT 1,
    id_usuario varchar(20) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    UNIQUE (agrupacion, clave)
);

CREATE TABLE IF NOT EXISTS gto.PlantillaProrrateosDet (
    id_plantilla int NOT NULL REFERENCES gto.PlantillaProrrateos ON DELETE CASCADE,
    ejercicio int NOT NULL,
    concepto varchar(100) NOT NULL,
    porcentaje numeric(9,4) NOT NULL DEFAULT 0,
    PRIMARY KEY (id_plantilla, ejercicio, concepto)
);

CREATE OR REPLACE FUNCTION gto.consultaplantillaprorrateos(opc int)
RETURNS TABLE("Clave" varchar, "Nombre" varchar, "Ejercicios" bigint)
LANGUAGE sql STABLE AS $$
SELECT p.clave::varchar, p.nombre::varchar, count(DISTINCT d.ejercicio)
FROM gto.PlantillaProrrateos p LEFT JOIN gto.PlantillaProrrateosDet d ON d.id_plantilla = p.id_plantilla
WHERE p.agrupacion = $1 AND p.estatus = 1
GROUP BY p.clave, p.nombre ORDER BY p.clave
$$;

-- The percentages of one template (its clave comes as empleado) in a year, and their total.
CREATE OR REPLACE FUNCTION gto.consultaplantillaprorrateosdetalle(opc int, ejercicio int, empleado varchar)
RETURNS TABLE("Concepto" varchar, "Prorrateo %" numeric)
LANGUAGE sql STABLE AS $$
SELECT x.concepto::varchar, x.porcentaje FROM (
    SELECT d.concepto, d.porcentaje, 0 AS k
    FROM gto.PlantillaProrrateos p JOIN gto.PlantillaProrrateosDet d ON d.id_plantilla = p.id_plantilla
    WHERE p.agrupacion = $1 AND p.clave = trim($3) AND d.ejercicio = $2
    UNION ALL
    SELECT 'TOTAL', sum(d.porcentaje), 1
    FROM gto.PlantillaProrrateos p JOIN gto.PlantillaProrrateosDet d ON d.id_plantilla = p.id_plantilla
    WHERE p.agrupacion = $1 AND p.clave = trim($3) AND d.ejercicio = $2 HAVING count(*) > 0) x
ORDER BY x.k, x.concepto
$$;

-- ---------------------------------------------------------------- fixed assets and expenses

-- Kinds of asset (one of them may be the expenses); ids 0, 10, 11 and 12 are the query options of
-- acf.Consulta_RelacionAF_Contabilidad and can't be kinds.
CREATE TABLE IF NOT EXISTS acf.TiposAF (
    id_tipoaf int PRIMARY KEY CHECK (id_tipoaf NOT IN (0, 10, 11, 12)),
    nombre varchar(60) NOT NULL,
    estatus smallint NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS acf.ActivosFijos (
    id_af serial PRIMARY KEY,
    id_tipoaf int NOT NULL REFERENCES acf.TiposAF,
    descripcion varchar(200) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    moi numeric(18,2) NOT NULL DEFAULT 0,
    estatus smallint NOT NULL DEFAULT 1
);

-- The accounting's records of depreciable items (historical unit cost, rate, months depreciated)
-- and the asset or expense each one was matched to: PENDIENTE, RELACIONADO or NO ENCONTRADO;
-- manual records are typed in the screen for an asset with no accounting record.
CREATE TABLE IF NOT EXISTS acf.HistoricoContable (
    id serial PRIMARY KEY,
    descripcion varchar(200) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    moi_unitario numeric(18,2) NOT NULL DEFAULT 0,
    depreciacion_pct numeric(9,4) NOT NULL DEFAULT 0,
    meses_depreciados int NOT NULL DEFAULT 0,
    tope_meses int NOT NULL DEFAULT 0,
    depreciacion_anual numeric(18,2) NOT NULL DEFAULT 0,
    depreciacion_mensual numeric(18,2) NOT NULL DEFAULT 0,
    id_af int REFERENCES acf.ActivosFijos,
    id_tipoaf int,
    estatus varchar(15) NOT NULL DEFAULT 'PENDIENTE',
    manual smallint NOT NULL DEFAULT 0,
    fum timestamp NOT NULL DEFAULT now()
);

-- acf.Consulta_RelacionAF_Contabilidad. tipo 10: the kinds of asset; 11: the branches; 0: the
-- accounting records without relation (relacionado 0) or related (1); 12: the same records with
-- their asset, for Excel; any other tipo: the assets of that kind (with relacionado 1 only those
-- related). descripcion filters by text.
CREATE OR REPLACE FUNCTION acf.consulta_relacionaf_contabilidad(tipo int, descripcion varchar DEFAULT '', relacionado int DEFAULT 0)
RETURNS refcursor LANGUAGE plpgsql AS $$
DECLARE
    c refcursor;
    filtro varchar := '%' || coalesce(trim($2), '') || '%';
BEGIN
    IF $1 = 10 THEN
        OPEN c FOR SELECT t.id_tipoaf AS "ID_TipoAF", t.nombre::varchar AS "Nombre" FROM acf.TiposAF t WHERE t.estatus = 1 ORDER BY 1;
    ELSIF $1 = 11 THEN
        OPEN c FOR SELECT DISTINCT s.id_sucursal::varchar AS id_sucursal FROM Sucursales s WHERE s.estatus = 1 ORDER BY 1;
    ELSIF $1 IN (0, 12) THEN
        OPEN c FOR SELECT h.id AS "ID", h.descripcion::varchar AS "Descripcion", h.id_sucursal::varchar AS "Sucursal",
            h.moi_unitario AS "MOI Unitario", h.depreciacion_pct AS "Depreciación %", h.meses_depreciados AS "Meses Depreciaciados",
            h.tope_meses AS "Tope Meses", h.depreciacion_anual AS "Depreciación Anual", h.depreciacion_mensual AS "Depreciación Mensual",
            h.estatus::varchar AS "Estatus", coalesce(t.nombre, '')::varchar AS "Tipo AF", coalesce(a.descripcion, '')::varchar AS "Relacionado con"
        FROM acf.HistoricoContable h
        LEFT JOIN acf.ActivosFijos a ON a.id_af = h.id_af
        LEFT JOIN acf.TiposAF t ON t.id_tipoaf = h.id_tipoaf
        WHERE h.descripcion ILIKE filtro
          AND ((coalesce($3, 0) = 0 AND h.estatus = 'PENDIENTE') OR (coalesce($3, 0) <> 0 AND h.estatus = 'RELACIONADO')
               OR $1 = 12)
        ORDER BY h.descripcion, h.id;
    ELSE
        OPEN c FOR SELECT a.id_tipoaf AS "TipoAF", a.id_af AS "Identificador", a.descripcion::varchar AS "Descripción",
            a.id_sucursal::varchar AS "Sucursal", a.moi AS "MOI",
            (SELECT count(*) FROM acf.HistoricoContable h WHERE h.id_af = a.id_af AND h.estatus = 'RELACIONADO') AS "Relaciones"
        FROM acf.ActivosFijos a
        WHERE a.id_tipoaf = $1 AND a.estatus = 1 AND a.descripcion ILIKE filtro
          AND (coalesce($3, 0) = 0 OR EXISTS (SELECT 1 FROM acf.HistoricoContable h WHERE h.id_af = a.id_af AND h.estatus = 'RELACIONADO'))
        ORDER BY a.descripcion, a.id_af;
    END IF;
    RETURN c;
END $$;

-- acf.ABC_RelacionAF_Contabilidad. tipo 1: relates a pending record with an asset; 2: undoes a
-- relation (a manual record is deleted); 3: records by hand, for the asset, the row of tablainsert
-- (branch, unit cost, rate %, months depreciated, monthly depreciation); 4: marks a pending record
-- as not found. Answers iError 0 and the message.
CREATE OR REPLACE FUNCTION acf.abc_relacionaf_contabilidad(tipo int, idhistorico int DEFAULT 0, idaf int DEFAULT 0,
    idtipo int DEFAULT 0, tablainsert json DEFAULT '[]')
RETURNS TABLE(ierror int, msg varchar) LANGUAGE plpgsql AS $$
#variable_conflict use_column
DECLARE
    r json;
    n int;
    v_pct numeric;
    v_moi numeric;
BEGIN
    IF $1 IN (1, 3) AND NOT EXISTS (SELECT 1 FROM acf.ActivosFijos a WHERE a.id_af = $3 AND a.id_tipoaf = $4) THEN
        RAISE EXCEPTION 'No existe el activo % de tipo %', $3, $4;
    END IF;
    IF $1 = 1 THEN
        UPDATE acf.HistoricoContable h SET id_af = $3, id_tipoaf = $4, estatus = 'RELACIONADO', fum = now()
        WHERE h.id = $2 AND h.estatus = 'PENDIENTE';
    ELSIF $1 = 2 THEN
        DELETE FROM acf.HistoricoContable h WHERE h.id = $2 AND h.estatus = 'RELACIONADO' AND h.manual = 1;
        GET DIAGNOSTICS n = ROW_COUNT;
        IF n = 0 THEN
            UPDATE acf.HistoricoContable h SET id_af = NULL, id_tipoaf = NULL, estatus = 'PENDIENTE', fum = now()
            WHERE h.id = $2 AND h.estatus = 'RELACIONADO';
        END IF;
    ELSIF $1 = 3 THEN
        r := coalesce($5, '[]')->0;
        IF r IS NULL THEN
            RAISE EXCEPTION 'Falta la informacion del registro manual';
        END IF;
        v_moi := replace(trim(r->>1), ',', '')::numeric;
        v_pct := replace(trim(r->>2), ',', '')::numeric;
        INSERT INTO acf.HistoricoContable (descripcion, id_sucursal, moi_unitario, depreciacion_pct, meses_depreciados, tope_meses,
            depreciacion_anual, depreciacion_mensual, id_af, id_tipoaf, estatus, manual)
        SELECT 'MANUAL: ' || a.descripcion, trim(r->>0), v_moi, v_pct, replace(trim(r->>3), ',', '')::numeric::int,
            CASE WHEN v_pct > 0 THEN ceil(1200 / v_pct)::int ELSE 0 END, round(v_moi * v_pct / 100, 2),
            replace(trim(r->>4), ',', '')::numeric, $3, $4, 'RELACIONADO', 1
        FROM acf.ActivosFijos a WHERE a.id_af = $3;
    ELSIF $1 = 4 THEN
        UPDATE acf.HistoricoContable h SET estatus = 'NO ENCONTRADO', fum = now() WHERE h.id = $2 AND h.estatus = 'PENDIENTE';
    ELSE
        RAISE EXCEPTION 'Tipo de movimiento no valido: %', $1;
    END IF;
    GET DIAGNOSTICS n = ROW_COUNT;
    IF n = 0 THEN
        RAISE EXCEPTION 'El registro % no esta en un estado que permita el movimiento', $2;
    END IF;
    RETURN QUERY SELECT 0, 'OK'::varchar;
END $$;
