-- Template company file (My.Resources._Default): a new company file starts as this database.
-- The build turns it into obj/Default.twn with the sqlite3 command-line tool.
-- Version 5.2 with the tables and columns that the program's SQL reads; no employees.

CREATE TABLE Version (Version REAL NOT NULL);
INSERT INTO Version (Version) VALUES (5.2);

CREATE TABLE User (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Name TEXT NOT NULL UNIQUE,
    Password TEXT NOT NULL DEFAULT '',
    Comment TEXT NOT NULL DEFAULT ''
);
INSERT INTO User (Name, Password, Comment) VALUES ('ADMINISTRADOR', '', 'Administrador del sistema');

CREATE TABLE twnom_estados (id INTEGER PRIMARY KEY, estado TEXT);
INSERT INTO twnom_estados (id, estado) VALUES (1, '');

CREATE TABLE twnom_usuarios (id INTEGER PRIMARY KEY AUTOINCREMENT, informacion_adicional TEXT NOT NULL DEFAULT '');

CREATE TABLE twnom_empleados (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    numero INTEGER NOT NULL,
    nombre TEXT NOT NULL DEFAULT '',
    turno INTEGER NOT NULL DEFAULT 1,
    tipo_calculo INTEGER NOT NULL DEFAULT 1,
    activo INTEGER NOT NULL DEFAULT 1,
    sueldo_base REAL NOT NULL DEFAULT 0,
    dia_ingreso TEXT NOT NULL DEFAULT '01',
    mes_entrada TEXT NOT NULL DEFAULT '01',
    ano_ingreso INTEGER NOT NULL DEFAULT 2000,
    fecha_baja TEXT NOT NULL DEFAULT '0000-00-00'
);

CREATE TABLE twnom_configuracion (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    activo INTEGER NOT NULL DEFAULT 0,
    ano_fiscal INTEGER NOT NULL,
    horas_extra INTEGER NOT NULL DEFAULT 9,
    prima_vacacional REAL NOT NULL DEFAULT 25,
    prima_dominical REAL NOT NULL DEFAULT 25,
    dias_aguinaldo INTEGER NOT NULL DEFAULT 15,
    smg_zona_a REAL NOT NULL DEFAULT 0,
    smg_zona_b REAL NOT NULL DEFAULT 0,
    smg_zona_c REAL NOT NULL DEFAULT 0,
    uma REAL NOT NULL DEFAULT 0,
    reservado_hed TEXT NOT NULL DEFAULT '',
    reservado_het TEXT NOT NULL DEFAULT '',
    reservado_pv TEXT NOT NULL DEFAULT '',
    reservado_falta TEXT NOT NULL DEFAULT '',
    reservado_hnl TEXT NOT NULL DEFAULT '',
    reservado_pd TEXT NOT NULL DEFAULT '',
    reservado_fincapacidad TEXT NOT NULL DEFAULT '',
    id_periodo_semanal INTEGER NOT NULL DEFAULT 0,
    id_periodo_quincenal INTEGER NOT NULL DEFAULT 0,
    id_periodo_mensual INTEGER NOT NULL DEFAULT 0,
    certificado_ruta TEXT NOT NULL DEFAULT '',
    key_ruta TEXT NOT NULL DEFAULT '',
    contrasena TEXT NOT NULL DEFAULT ''
);
INSERT INTO twnom_configuracion (activo, ano_fiscal) VALUES (1, 2025);

CREATE TABLE twnom_periodos (
    id_periodo INTEGER PRIMARY KEY AUTOINCREMENT,
    tipo_calculo INTEGER NOT NULL,
    dia_ingreso INTEGER NOT NULL,
    mes_ingreso INTEGER NOT NULL,
    ano_ingreso INTEGER NOT NULL,
    dia_baja INTEGER NOT NULL,
    mes_baja INTEGER NOT NULL,
    ano_baja INTEGER NOT NULL
);

CREATE TABLE twnom_pyd (
    id_percepcion INTEGER PRIMARY KEY AUTOINCREMENT,
    clave TEXT NOT NULL,
    clave_sat TEXT NOT NULL DEFAULT '',
    concepto TEXT NOT NULL DEFAULT '',
    tipo TEXT NOT NULL DEFAULT 'P',
    gravable TEXT NOT NULL DEFAULT '1'
);
INSERT INTO twnom_pyd (id_percepcion, clave, clave_sat, concepto, tipo, gravable) VALUES (1, 'P001', '001', 'Sueldo', 'P', '1');

CREATE TABLE twnom_pyd_empleado (
    id INTEGER PRIMARY KEY AUTOINCREMENT,
    id_percepcion INTEGER NOT NULL,
    id_empresa INTEGER NOT NULL DEFAULT 1,
    id_empleado INTEGER NOT NULL,
    concepto TEXT NOT NULL DEFAULT '',
    tipo TEXT NOT NULL DEFAULT 'P',
    cantidad REAL NOT NULL DEFAULT 0,
    gravable TEXT NOT NULL DEFAULT '1',
    habilitado TEXT NOT NULL DEFAULT '1',
    id_periodo INTEGER NOT NULL,
    clave TEXT NOT NULL,
    clave_sat TEXT NOT NULL DEFAULT ''
);

CREATE TABLE twnom_tabla_semanal_113 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_tabla_quincenal_113 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_tabla_mensual_113 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_subsidio_empleado_semanal_114 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_subsidio_empleado_quincenal_114 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_subsidio_empleado_114 (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
CREATE TABLE twnom_vacaciones (id INTEGER PRIMARY KEY AUTOINCREMENT, id_tabla INTEGER NOT NULL, nombre TEXT NOT NULL DEFAULT '');
