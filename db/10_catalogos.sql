-- Catalogs (menu group GENERAL): chart of accounts, SAT grouping codes, cost centres, accounting
-- assignments (general and warehouse), journal-entry series, suppliers, customers, the warehouse
-- classification (divisions, departments, families, articles), and the procedures those screens call.

CREATE TABLE IF NOT EXISTS CuentasCtb (
    id_empresa varchar(5) NOT NULL,
    id_cuentactb varchar(30) NOT NULL,
    id_mayor varchar(10) NOT NULL DEFAULT '',
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    tipo varchar(20) NOT NULL DEFAULT '',
    subtipo varchar(20) NOT NULL DEFAULT '',
    tipocuenta varchar(20) NOT NULL DEFAULT '',
    orden varchar(10) NOT NULL DEFAULT '',
    nombre varchar(150) NOT NULL DEFAULT '',
    nivel int NOT NULL DEFAULT 1,
    naturaleza varchar(10) NOT NULL DEFAULT '',
    codigosat varchar(20) NOT NULL DEFAULT '',
    afectable varchar(2) NOT NULL DEFAULT 'SI',
    clave1 varchar(30) NOT NULL DEFAULT '',
    clave2 varchar(30) NOT NULL DEFAULT '',
    clave3 varchar(30) NOT NULL DEFAULT '',
    clave4 varchar(30) NOT NULL DEFAULT '',
    clave5 varchar(30) NOT NULL DEFAULT '',
    externa varchar(2) NOT NULL DEFAULT 'NO',
    baja varchar(2) NOT NULL DEFAULT 'NO',
    observaciones varchar(250) NOT NULL DEFAULT '',
    estatus varchar(10) NOT NULL DEFAULT 'ACTIVA',
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, id_cuentactb)
);

-- SAT grouping-code catalog (codigo agrupador), loaded from a workbook by frmImpCuentasCtbSAT.
CREATE TABLE IF NOT EXISTS CuentasCtbSAT (
    cuenta varchar(20) PRIMARY KEY,
    nivel int NOT NULL DEFAULT 1,
    nombre varchar(250) NOT NULL DEFAULT ''
);

-- The first-level codes of the SAT's published list (level 0: the screens mark those rows as the top
-- level); the import screen replaces them with a full list.
INSERT INTO CuentasCtbSAT (cuenta, nivel, nombre) VALUES
('100', 0, 'Activo'), ('200', 0, 'Pasivo'), ('300', 0, 'Capital contable'), ('400', 0, 'Ingresos'),
('500', 0, 'Costos'), ('600', 0, 'Gastos'), ('700', 0, 'Resultado integral de financiamiento'),
('800', 0, 'Cuentas de orden')
ON CONFLICT DO NOTHING;

CREATE TABLE IF NOT EXISTS CentrosCostoConta (
    id_empresa varchar(5) NOT NULL,
    tipo_costo varchar(20) NOT NULL,
    id_ccosto varchar(20) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    nombre varchar(150) NOT NULL DEFAULT '',
    nivel int NOT NULL DEFAULT 1,
    naturaleza varchar(10) NOT NULL DEFAULT '',
    afectable varchar(2) NOT NULL DEFAULT 'SI',
    cuenta1 varchar(30) NOT NULL DEFAULT '',
    cuenta2 varchar(30) NOT NULL DEFAULT '',
    cuenta3 varchar(30) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, tipo_costo, id_ccosto)
);

-- The cost-centre screen lists "CentrosCosto" and maintains CentrosCostoConta: the same rows.
CREATE OR REPLACE VIEW CentrosCosto AS SELECT * FROM CentrosCostoConta;

-- Accounting assignments: which account each movement type (tipo) of a group (afcontable) posts to.
CREATE TABLE IF NOT EXISTS AfContable (
    id_empresa varchar(5) NOT NULL,
    afcontable varchar(30) NOT NULL,
    tipo varchar(30) NOT NULL,
    orden varchar(5) NOT NULL DEFAULT '',
    descripcion varchar(150) NOT NULL DEFAULT '',
    sumarizar varchar(2) NOT NULL DEFAULT '',
    clave varchar(30) NOT NULL DEFAULT '',
    cuenta varchar(50) NOT NULL DEFAULT '',
    debeohaber varchar(5) NOT NULL DEFAULT '',
    clave4 varchar(30) NOT NULL DEFAULT '',
    clave5 varchar(30) NOT NULL DEFAULT '',
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, afcontable, tipo)
);

-- Warehouse accounting assignments by division/department/family (articulo '') or by article.
CREATE TABLE IF NOT EXISTS AfContable_Almacen (
    id_empresa varchar(5) NOT NULL,
    division varchar(10) NOT NULL DEFAULT '',
    depto varchar(10) NOT NULL DEFAULT '',
    familia varchar(10) NOT NULL DEFAULT '',
    articulo varchar(30) NOT NULL DEFAULT '',
    ctactb_almacen varchar(30) NOT NULL DEFAULT '',
    ctactb_ventas varchar(30) NOT NULL DEFAULT '',
    ctactb_canc varchar(30) NOT NULL DEFAULT '',
    ctactb_devo varchar(30) NOT NULL DEFAULT '',
    ctactb_devorefact varchar(30) NOT NULL DEFAULT '',
    ctactb_transferori varchar(30) NOT NULL DEFAULT '',
    ctactb_transferdes varchar(30) NOT NULL DEFAULT '',
    ctactb_gtianoreem varchar(30) NOT NULL DEFAULT '',
    ctactb_gtiareem varchar(30) NOT NULL DEFAULT '',
    ctactb_costos varchar(30) NOT NULL DEFAULT '',
    ctactb_costoremision varchar(30) NOT NULL DEFAULT '',
    ctactb_almremision varchar(30) NOT NULL DEFAULT '',
    ctactb_vor varchar(30) NOT NULL DEFAULT '',
    porarticulo smallint NOT NULL DEFAULT 0,
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, division, depto, familia, articulo)
);

-- Journal-entry series: validity dates, automatic numbering and the last folio used.
CREATE TABLE IF NOT EXISTS Series (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL DEFAULT '',
    serie varchar(10) NOT NULL,
    nombre varchar(100) NOT NULL DEFAULT '',
    estatus varchar(10) NOT NULL DEFAULT 'ACTIVO',
    automatica varchar(2) NOT NULL DEFAULT 'NO',
    externa varchar(2) NOT NULL DEFAULT 'NO',
    folio int NOT NULL DEFAULT 0,
    fechainicio timestamp NOT NULL DEFAULT date_trunc('year', now()),
    fechafin timestamp NOT NULL DEFAULT date_trunc('year', now()) + interval '1 year' - interval '1 second',
    folioini int DEFAULT 0,
    foliofin int DEFAULT 0,
    rel_comprobante smallint DEFAULT 0,
    fum timestamp NOT NULL DEFAULT now(),
    id_usuario varchar(20) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, serie)
);

CREATE TABLE IF NOT EXISTS Proveedores (
    proveedor varchar(20) PRIMARY KEY,
    nombre varchar(150) NOT NULL DEFAULT '',
    rfc varchar(13) NOT NULL DEFAULT '',
    email varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS Clientes (
    id_cliente varchar(20) PRIMARY KEY,
    nombre varchar(150) NOT NULL DEFAULT '',
    rfc varchar(13) NOT NULL DEFAULT '',
    tipo varchar(20) NOT NULL DEFAULT 'CLIENTE'
);

-- Customer document types and the account their warehouse entries use (frmAbcAfeContableAlmacen).
CREATE TABLE IF NOT EXISTS Cli_TipoDoctos (
    id_empresa varchar(5) NOT NULL,
    tipo varchar(30) NOT NULL,
    subtipo varchar(30) NOT NULL DEFAULT '',
    ctactb_afcontablealm varchar(30) NOT NULL DEFAULT '',
    PRIMARY KEY (id_empresa, tipo, subtipo)
);

-- Warehouse classification.
CREATE SCHEMA IF NOT EXISTS alm;

CREATE TABLE IF NOT EXISTS alm.Divisiones (
    division varchar(10) PRIMARY KEY,
    nombre varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS alm.Departamentos (
    depto varchar(10) PRIMARY KEY,
    division varchar(10) NOT NULL DEFAULT '',
    nombre varchar(100) NOT NULL DEFAULT ''
);

CREATE TABLE IF NOT EXISTS alm.Familias (
    division varchar(10) NOT NULL,
    depto varchar(10) NOT NULL,
    familia varchar(10) NOT NULL,
    nombre varchar(100) NOT NULL DEFAULT '',
    PRIMARY KEY (division, depto, familia)
);

CREATE TABLE IF NOT EXISTS alm.Articulos (
    articulo varchar(30) PRIMARY KEY,
    division varchar(10) NOT NULL DEFAULT '',
    depto varchar(10) NOT NULL DEFAULT '',
    familia varchar(10) NOT NULL DEFAULT '',
    nombre varchar(150) NOT NULL DEFAULT '',
    unidadvta varchar(10) NOT NULL DEFAULT '',
    capacidad_operacion numeric(18,4) DEFAULT 0,
    inventariable smallint NOT NULL DEFAULT 1,
    estatus varchar(10) NOT NULL DEFAULT 'ACTIVO'
);

-- Named permissions of a user (ChecaPermisoDeUsuario, frmSupervisor).
CREATE TABLE IF NOT EXISTS Gob_Usuarios_Permisos (
    usuario varchar(20) NOT NULL,
    permiso varchar(50) NOT NULL,
    PRIMARY KEY (usuario, permiso)
);

-- Invoice report layout chosen by a user for the received/emitted invoices of an RFC.
CREATE TABLE IF NOT EXISTS Gob_FormatosReporte (
    usuario varchar(20) NOT NULL,
    tipo varchar(10) NOT NULL,
    rfc varchar(13) NOT NULL,
    reporte varchar(100) NOT NULL,
    PRIMARY KEY (usuario, tipo, rfc)
);

-- Series of a company; '0' (or '') means any branch / any status; the filter matches code or name.
CREATE OR REPLACE FUNCTION conta_sp_muestra_series(id_empresa varchar, id_sucursal varchar, estatus varchar, filtro varchar)
RETURNS TABLE (id_sucursal varchar, serie varchar, nombre varchar, automatica varchar, externa varchar, folio int,
               fechainicio timestamp, fechafin timestamp, estatus varchar, fum timestamp, id_usuario varchar)
LANGUAGE sql STABLE AS $$
    SELECT s.id_sucursal, s.serie, s.nombre, s.automatica, s.externa, s.folio, s.fechainicio, s.fechafin,
           s.estatus, s.fum, s.id_usuario
    FROM Series s
    WHERE s.id_empresa = $1
      AND ($2 IN ('0', '') OR s.id_sucursal = $2)
      AND ($3 IN ('0', '') OR s.estatus = $3)
      AND (coalesce($4, '') = '' OR s.serie ILIKE '%' || $4 || '%' OR s.nombre ILIKE '%' || $4 || '%')
    ORDER BY s.serie
$$;

-- New validity of one series: from the start day to the end of the last day.
CREATE OR REPLACE FUNCTION conta_sp_edita_vigencia_series(id_empresa varchar, id_sucursal varchar, serie varchar,
                                                          fechainicio timestamp, fechafin timestamp, id_usuario varchar)
RETURNS void LANGUAGE sql AS $$
    UPDATE Series s
    SET fechainicio = date_trunc('day', $4),
        fechafin = date_trunc('day', $5) + interval '1 day' - interval '1 second',
        id_usuario = $6, fum = now()
    WHERE s.id_empresa = $1 AND s.id_sucursal = $2 AND s.serie = $3
$$;
