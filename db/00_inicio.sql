-- Start of the program: companies, branches, users, profiles and the profile's menu rows.
CREATE TABLE IF NOT EXISTS Empresas (
    id_empresa varchar(5) PRIMARY KEY,
    nombre varchar(150) NOT NULL,
    rfc varchar(13) NOT NULL DEFAULT '',
    cve_tipoempresa varchar(5) NOT NULL DEFAULT '',
    estatus smallint NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS Sucursales (
    id_empresa varchar(5) NOT NULL,
    id_sucursal varchar(5) NOT NULL,
    nombre varchar(150) NOT NULL,
    tipo varchar(30) NOT NULL DEFAULT 'CONTABILIDAD',
    estatus smallint NOT NULL DEFAULT 1,
    PRIMARY KEY (id_empresa, id_sucursal)
);

CREATE TABLE IF NOT EXISTS Gob_Perfiles (
    id_perfil int PRIMARY KEY,
    nombre varchar(60) NOT NULL,
    tipo varchar(20) NOT NULL DEFAULT 'INCLUYENTE'
);

CREATE TABLE IF NOT EXISTS Gob_Usuarios (
    usuario varchar(20) PRIMARY KEY,
    nombre varchar(100) NOT NULL,
    password varchar(60) NOT NULL,
    id_perfil int NOT NULL REFERENCES Gob_Perfiles,
    id_grupo varchar(20) NOT NULL DEFAULT '',
    id_empresa varchar(5),
    id_sucursal varchar(5),
    id_empleado varchar(10) NOT NULL DEFAULT '',
    cambiar_password smallint NOT NULL DEFAULT 0,
    supervisor smallint NOT NULL DEFAULT 0,
    estatus smallint NOT NULL DEFAULT 1
);

CREATE TABLE IF NOT EXISTS Gob_Perfiles_Accesos (
    id_perfil int NOT NULL REFERENCES Gob_Perfiles,
    orden_grupo int NOT NULL,
    grupo varchar(30) NOT NULL,
    orden int NOT NULL,
    tipo varchar(10) NOT NULL DEFAULT 'FORMA',
    forma varchar(60) NOT NULL,
    descripcion varchar(100) NOT NULL,
    alta smallint NOT NULL DEFAULT 1,
    modificar smallint NOT NULL DEFAULT 1,
    consultar smallint NOT NULL DEFAULT 1,
    eliminar smallint NOT NULL DEFAULT 1,
    PRIMARY KEY (id_perfil, forma)
);

INSERT INTO Empresas (id_empresa, nombre, rfc, cve_tipoempresa) VALUES ('01', 'EMPRESA DEMO', 'EDE010101AB1', 'T01') ON CONFLICT DO NOTHING;
INSERT INTO Sucursales (id_empresa, id_sucursal, nombre) VALUES ('01', '001', 'MATRIZ') ON CONFLICT DO NOTHING;
INSERT INTO Gob_Perfiles (id_perfil, nombre, tipo) VALUES (1, 'CONTABILIDAD', 'INCLUYENTE') ON CONFLICT DO NOTHING;
INSERT INTO Gob_Usuarios (usuario, nombre, password, id_perfil, id_grupo, id_empresa, id_sucursal, supervisor)
VALUES ('ADMIN', 'ADMINISTRADOR', 'admin', 1, 'CONTABILIDAD', '01', '001', 1) ON CONFLICT DO NOTHING;
INSERT INTO Gob_Perfiles_Accesos (id_perfil, orden_grupo, grupo, orden, tipo, forma, descripcion, alta, modificar, consultar, eliminar) VALUES
(1, 1, 'GENERAL', 1, 'FORMA', 'frmAbcCuentasContables', 'Catalogo de Cuentas Contables', 1, 1, 1, 1),
(1, 1, 'GENERAL', 2, 'FORMA', 'frmAbcCentrosCostoConta', 'Centros de Costo', 1, 1, 1, 1),
(1, 1, 'GENERAL', 3, 'FORMA', 'frmAbcAfeContable', 'Afectaciones Contables', 1, 1, 1, 1),
(1, 1, 'GENERAL', 4, 'FORMA', 'frmAbcAfeContableAlmacen', 'Afectaciones Contables Almacen', 1, 1, 1, 1),
(1, 1, 'GENERAL', 5, 'FORMA', 'frmAfcontable', 'Catalogo de Afectaciones', 1, 1, 1, 1),
(1, 1, 'GENERAL', 6, 'FORMA', 'frmAbcSeries', 'Series de Polizas', 1, 1, 1, 1),
(1, 1, 'GENERAL', 7, 'FORMA', 'frmCatalogoCuentasSat', 'Catalogo de Cuentas SAT', 1, 1, 1, 1),
(1, 1, 'GENERAL', 8, 'FORMA', 'frmCuentasCtbCodigoSAT', 'Codigo Agrupador SAT', 1, 1, 1, 1),
(1, 1, 'GENERAL', 9, 'FORMA', 'frmAbcDevoluciones', 'Control de Devoluciones de IVA', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 1, 'FORMA', 'frmPolizasPendientes', 'Polizas en Captura', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 2, 'FORMA', 'frmPolizasActCTB', 'Polizas Actualizadas', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 3, 'FORMA', 'frmCtbCopiarPoliza', 'Copiar / Desactualizar Polizas', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 4, 'FORMA', 'FrmPolizaCliVentas', 'Poliza de Ventas', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 5, 'FORMA', 'FrmPolizaCliDevo', 'Poliza de Devoluciones de Clientes', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 6, 'FORMA', 'FrmPolizaCliDevoCanc', 'Poliza de Devoluciones Canceladas', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 7, 'FORMA', 'FrmPolizaCliNCR', 'Poliza de Notas de Credito', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 8, 'FORMA', 'FrmPolizaCliCANC', 'Poliza de Cancelaciones de Clientes', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 9, 'FORMA', 'FrmPolizaCliRefact', 'Poliza de Refacturaciones', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 10, 'FORMA', 'FrmPolizasAlmEntradas', 'Poliza de Entradas de Almacen', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 11, 'FORMA', 'FrmPolizasAlmVentas', 'Poliza de Salidas por Venta', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 12, 'FORMA', 'FrmPolizasAlmDevos', 'Poliza de Devoluciones de Almacen', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 13, 'FORMA', 'FrmPolizasAlmCancDevos', 'Poliza de Cancelacion de Devoluciones', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 14, 'FORMA', 'FrmPolizasAlmCancelaciones', 'Poliza de Cancelaciones de Almacen', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 15, 'FORMA', 'FrmPolizasAlmTraspasos', 'Poliza de Traspasos', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 16, 'FORMA', 'FrmPolizasAlmAcond', 'Poliza de Acondicionamiento', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 17, 'FORMA', 'FrmPolizasAlmGarantiasRe', 'Poliza de Garantias Reembolsables', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 18, 'FORMA', 'FrmPolizasAlmGarantiasNoRe', 'Poliza de Garantias No Reembolsables', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 19, 'FORMA', 'FrmPolizasAlmCANCGarantiasNoRe', 'Poliza de Cancelacion de Garantias', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 20, 'FORMA', 'FrmPolizasDevPro', 'Poliza de Devoluciones a Proveedor', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 21, 'FORMA', 'frmPresupuestosGastos', 'Presupuestos de Gastos', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 22, 'FORMA', 'frmCargarProrrateosGts', 'Prorrateos de Gastos', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 23, 'FORMA', 'FrmProrrateoConfiguracion', 'Configuracion de Prorrateos', 1, 1, 1, 1),
(1, 2, 'OPERACIONES', 25, 'FORMA', 'FrmRelacionarActivosGastos', 'Relacion Activos - Gastos', 1, 1, 1, 1),
(1, 3, 'REPORTES', 1, 'FORMA', 'frmBalanzaCom', 'Balanza de Comprobacion', 1, 1, 1, 1),
(1, 3, 'REPORTES', 2, 'FORMA', 'frmBalanzaComFechas', 'Balanza por Fechas', 1, 1, 1, 1),
(1, 3, 'REPORTES', 3, 'FORMA', 'frmBalanzaFechas', 'Balanza entre Fechas', 1, 1, 1, 1),
(1, 3, 'REPORTES', 4, 'FORMA', 'frmAuxCuentasCTB', 'Auxiliar de Cuentas', 1, 1, 1, 1),
(1, 3, 'REPORTES', 5, 'FORMA', 'frmDiarioGenCTB', 'Diario General', 1, 1, 1, 1),
(1, 3, 'REPORTES', 6, 'FORMA', 'FrmDiarioGenCtaCtb', 'Diario por Cuenta', 1, 1, 1, 1),
(1, 3, 'REPORTES', 7, 'FORMA', 'frmLibroMayorCTB', 'Libro Mayor', 1, 1, 1, 1),
(1, 3, 'REPORTES', 8, 'FORMA', 'FrmAnaMenCtasCtb', 'Analisis Mensual', 1, 1, 1, 1),
(1, 3, 'REPORTES', 9, 'FORMA', 'frmAnaAnualCtasCtb', 'Analisis Anual', 1, 1, 1, 1),
(1, 3, 'REPORTES', 10, 'FORMA', 'frmAnaliticasSucursal', 'Analiticas por Sucursal', 1, 1, 1, 1),
(1, 3, 'REPORTES', 11, 'FORMA', 'FrmRelAnaliticas', 'Relacion de Analiticas', 1, 1, 1, 1),
(1, 3, 'REPORTES', 12, 'FORMA', 'frmRepPolPend', 'Polizas Pendientes', 1, 1, 1, 1),
(1, 3, 'REPORTES', 13, 'FORMA', 'frmReporteGtosFinancieros', 'Gastos Financieros', 1, 1, 1, 1),
(1, 3, 'REPORTES', 14, 'FORMA', 'frmCompulsaAlmDiarioDet', 'Compulsa Almacen - Diario', 1, 1, 1, 1),
(1, 3, 'REPORTES', 15, 'FORMA', 'frmRelCuentasCtbFechas', 'Relacion de Cuentas por Fechas', 1, 1, 1, 1),
(1, 3, 'REPORTES', 16, 'FORMA', 'conta_gastos', 'Reporte de Gastos', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 1, 'FORMA', 'FrmCierreProcesos', 'Cierre de Procesos', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 2, 'FORMA', 'frmConcentradorCierre', 'Concentrador de Cierre', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 3, 'FORMA', 'FrmCtbRegeneraSal', 'Regenerar Saldos', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 4, 'FORMA', 'frmCtbReorganizarNiveles', 'Reorganizar Niveles', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 5, 'FORMA', 'frmCtbReorgAfect', 'Reorganizar Afectables', 1, 1, 1, 1),
(1, 4, 'UTILERIAS', 6, 'FORMA', 'frmNetControl', 'Base de Datos Temporal', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 1, 'FORMA', 'frmXmlDescargaMasiva', 'Descarga Masiva de XML', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 2, 'FORMA', 'frmXmlOrganizacionMasiva', 'Organizacion Masiva de XML', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 3, 'FORMA', 'frmComprobantesRecibidos', 'Comprobantes Recibidos', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 4, 'FORMA', 'frmFacturasEmitidas', 'Facturas Emitidas', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 6, 'FORMA', 'frmXmlFacturasDet', 'Detalle de Comprobantes XML', 1, 1, 1, 1),
(1, 5, 'CONTA ELECTRONICA', 5, 'FORMA', 'FrmRelPolizaComprobantes', 'Polizas - Comprobantes', 1, 1, 1, 1),
(1, 6, 'EDOS FINANCIEROS', 1, 'FORMA', 'FrmAbcEdosFinancieros', 'Estados Financieros', 1, 1, 1, 1),
(1, 6, 'EDOS FINANCIEROS', 2, 'FORMA', 'FrmRptEEFF', 'Reporte de Estados Financieros', 1, 1, 1, 1),
(1, 6, 'EDOS FINANCIEROS', 3, 'FORMA', 'eeff_PresupuestoFlujo', 'Presupuesto de Flujo', 1, 1, 1, 1),
(1, 6, 'EDOS FINANCIEROS', 4, 'FORMA', 'eeff_RptFlujoConceptos', 'Flujo por Concepto', 1, 1, 1, 1)
ON CONFLICT DO NOTHING;
