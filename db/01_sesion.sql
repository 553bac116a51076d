-- Companies, branches, users, roles, their assignments, sessions and parameters.
-- Foreign keys hold 0 for "none". Passwords are the MD5 of the lower-cased password.

CREATE TABLE empresa (
  id INT AUTO_INCREMENT PRIMARY KEY,
  razonsocial VARCHAR(150) NOT NULL DEFAULT ''
);

CREATE TABLE sucursal (
  id INT AUTO_INCREMENT PRIMARY KEY,
  empresa_id INT NOT NULL DEFAULT 0,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  pic_icon MEDIUMBLOB NULL
);

CREATE TABLE usuario (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario VARCHAR(50) NOT NULL DEFAULT '',
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  apellido VARCHAR(100) NOT NULL DEFAULT '',
  password CHAR(32) NOT NULL DEFAULT '',
  activo TINYINT(1) NOT NULL DEFAULT 1,
  superusuario TINYINT(1) NOT NULL DEFAULT 0,
  acceso INT NOT NULL DEFAULT 6
);

CREATE TABLE rol (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(60) NOT NULL DEFAULT '',
  adicionales TEXT NULL
);

CREATE TABLE usuario_rol (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario_id INT NOT NULL DEFAULT 0,
  rol_id INT NOT NULL DEFAULT 0
);

CREATE TABLE usuario_sucursal (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario_id INT NOT NULL DEFAULT 0,
  sucursal_id INT NOT NULL DEFAULT 0
);

CREATE TABLE usuario_sesion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario_id INT NOT NULL DEFAULT 0,
  sucursal_id INT NOT NULL DEFAULT 0,
  ingreso DATETIME NULL,
  egreso DATETIME NULL,
  adicionales TEXT NULL
);

CREATE TABLE parametro (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  valor TEXT NULL,
  descripcion TEXT NULL,
  sucursal_id INT NOT NULL DEFAULT 0,
  acceso INT NOT NULL DEFAULT 0,
  aplicable VARCHAR(255) NOT NULL DEFAULT '',
  adicionales TEXT NULL
);

INSERT INTO empresa (id, razonsocial) VALUES
  (1, 'Comercial del Sur S.A.'),
  (2, 'Servicios Andinos S.R.L.');

INSERT INTO sucursal (id, empresa_id, nombre) VALUES
  (1, 1, 'Casa Central'),
  (2, 1, 'Sucursal Norte'),
  (3, 1, 'Sucursal Centro'),
  (4, 2, 'Mendoza');

-- acceso: 0 Total, 1 Administrador, 2 Alto, 3 Gestion, 4 Medio, 5 Bajo, 6 MuyBajo.
-- Passwords: admin/admin, jperez/1234, mgomez/ventas, lrodriguez/caja, asosa/gerente.
INSERT INTO usuario (id, usuario, nombre, apellido, password, activo, superusuario, acceso) VALUES
  (1, 'admin', 'Administrador', 'Sistema', '21232f297a57a5a743894a0e4a801fc3', 1, 1, 0),
  (2, 'jperez', 'Juan', 'Pérez', '81dc9bdb52d04dc20036dbd8313ed055', 1, 0, 4),
  (3, 'mgomez', 'María', 'Gómez', '530b350d414da3378a15b3149b322908', 1, 0, 5),
  (4, 'lrodriguez', 'Luis', 'Rodríguez', '936400f151ba2146a86cfcc342279f57', 0, 0, 6),
  (5, 'asosa', 'Ana', 'Sosa', '740d9c49b11f3ada7b9112614a54be41', 1, 0, 2);

INSERT INTO rol (id, nombre, adicionales) VALUES
  (1, 'ADMINISTRADOR', 'PERMISOS=ANULAR FACTURAS;VER COSTOS;MODIFICAR PRECIOS;CERRAR CAJA,es_web=0,administrarRoles=1;2;3;4;5,administrarSucursales=1;2;3'),
  (2, 'VENTAS', 'PERMISOS=MODIFICAR PRECIOS,es_web=0'),
  (3, 'CAJA', 'PERMISOS=CERRAR CAJA,es_web=0'),
  (4, 'GERENCIA', 'PERMISOS=VER COSTOS;ANULAR FACTURAS,es_web=0,administrarRoles=2;3,administrarSucursales=2;3'),
  (5, 'CLIENTE WEB', 'es_web=1');

INSERT INTO usuario_rol (usuario_id, rol_id) VALUES
  (1, 1), (2, 2), (3, 2), (3, 3), (4, 3), (5, 4);

INSERT INTO usuario_sucursal (usuario_id, sucursal_id) VALUES
  (1, 1), (1, 2), (1, 3), (2, 3), (3, 3), (4, 2), (5, 1), (5, 3);

INSERT INTO parametro (nombre, valor, descripcion, sucursal_id, acceso, aplicable, adicionales) VALUES
  ('PERMISOS ROLES', 'ANULAR FACTURAS;VER COSTOS;MODIFICAR PRECIOS;CERRAR CAJA', 'Conjunto nombres de Permisos que maneja el sistema (en diferentes lugares, formularios, etc) que se asignan a los roles.', 0, 0, '', ''),
  ('USA AUTOGESTION WEB', '1', '1=Hay roles para la autogestión web.', 0, 0, '', ''),
  ('BUSCAR ACTUALIZACIONES CADA', '10', 'Busca las actualizaciones del sistema cada', 0, 0, '', ''),
  ('TOLERANCIA MARCACION', '10', 'Minutos de tolerancia en la marcación de entrada.', 0, 4, 'MARCACION', ''),
  ('TOLERANCIA MARCACION', '15', 'Minutos de tolerancia en la marcación de entrada.', 3, 4, 'MARCACION', ''),
  ('MARCACION DOBLE', '0', '1=Pide marcar al salir y al volver del almuerzo.', 0, 2, 'MARCACION', 'aviso=1'),
  ('REPORTES CORREO', 'reportes@comercialdelsur.example', 'Dirección a la que se envían los reportes diarios.', 0, 2, 'REPORTES', ''),
  ('REPORTES HORA ENVIO', '20:00', 'Hora del envío diario de reportes.', 0, 5, 'REPORTES | MARCACION', '');
