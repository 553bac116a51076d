-- Screens and their menu groups, arguments and roles; projects; role restrictions by section and
-- by supplier/client category; lines of business. Foreign keys hold 0 for "none".

CREATE TABLE proyecto (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL DEFAULT ''
);

CREATE TABLE formulario_grupo (
  id INT AUTO_INCREMENT PRIMARY KEY,
  formulario_grupo_id INT NOT NULL DEFAULT 0,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  descripcion VARCHAR(150) NOT NULL DEFAULT '',
  observacion TEXT NULL,
  tooltip VARCHAR(255) NOT NULL DEFAULT '',
  orden INT NOT NULL DEFAULT 0,
  icono MEDIUMBLOB NULL
);

-- nombre_form: the class name of the screen; detalle: its menu text.
CREATE TABLE formulario (
  id INT AUTO_INCREMENT PRIMARY KEY,
  formulario_grupo_id INT NOT NULL DEFAULT 0,
  proyecto_id INT NOT NULL DEFAULT 0,
  nombre_form VARCHAR(100) NOT NULL DEFAULT '',
  detalle VARCHAR(150) NOT NULL DEFAULT '',
  observacion TEXT NULL,
  tooltip VARCHAR(255) NOT NULL DEFAULT '',
  orden INT NOT NULL DEFAULT 0,
  icono MEDIUMBLOB NULL
);

-- The screen's constructor arguments, in id order.
CREATE TABLE formulario_argumento (
  id INT AUTO_INCREMENT PRIMARY KEY,
  formulario_id INT NOT NULL DEFAULT 0,
  argumento VARCHAR(255) NOT NULL DEFAULT ''
);

CREATE TABLE formulario_rol (
  id INT AUTO_INCREMENT PRIMARY KEY,
  formulario_id INT NOT NULL DEFAULT 0,
  rol_id INT NOT NULL DEFAULT 0
);

-- nombre: the key of the section inside the screen (e.g. a control name).
CREATE TABLE rol_restriccion_seccion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  formulario_id INT NOT NULL DEFAULT 0,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  descripcion VARCHAR(255) NOT NULL DEFAULT ''
);

CREATE TABLE rol_restriccion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  rol_id INT NOT NULL DEFAULT 0,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  observaciones TEXT NULL
);

CREATE TABLE rol_restriccion_linea (
  id INT AUTO_INCREMENT PRIMARY KEY,
  rol_restriccion_id INT NOT NULL DEFAULT 0,
  rol_restriccion_seccion_id INT NOT NULL DEFAULT 0,
  proveedor_categoria_id INT NOT NULL DEFAULT 0,
  cliente_categoria_id INT NOT NULL DEFAULT 0
);

CREATE TABLE proveedor_categoria (
  id INT AUTO_INCREMENT PRIMARY KEY,
  descripcion VARCHAR(150) NOT NULL DEFAULT '',
  proveedor_categoria_padre_id INT NOT NULL DEFAULT 0
);

CREATE TABLE cliente_categoria (
  id INT AUTO_INCREMENT PRIMARY KEY,
  descripcion VARCHAR(150) NOT NULL DEFAULT '',
  cliente_categoria_padre_id INT NOT NULL DEFAULT 0
);

-- adicionales: log_categoria=<log_categoria ids separated by ";">.
CREATE TABLE rubro (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  adicionales TEXT NULL
);

INSERT INTO proyecto (id, nombre) VALUES
  (1, 'modPermisos'),
  (2, 'ERP Comercial'),
  (3, 'Tesorería');

INSERT INTO formulario_grupo (id, formulario_grupo_id, nombre, descripcion, observacion, tooltip, orden) VALUES
  (1, 0, 'SEGURIDAD', 'Seguridad', '', 'Usuarios, roles, autorizaciones y auditoría', 1),
  (2, 1, 'USUARIOS', 'Usuarios y roles', '', 'Roles de los usuarios', 1),
  (3, 1, 'AUTORIZACIONES', 'Autorizaciones', '', 'Autorizaciones y sus transferencias', 2),
  (4, 1, 'RESTRICCIONES', 'Restricciones', '', 'Restricciones de los roles', 3),
  (5, 1, 'AUDITORIA', 'Auditoría', '', 'Registro de operaciones', 4),
  (6, 0, 'CONFIGURACION', 'Configuración', '', 'Menú, formularios y parámetros', 2),
  (7, 6, 'MENU', 'Menú y formularios', '', 'Formularios del sistema y sus grupos', 1),
  (8, 6, 'SISTEMA', 'Sistema', '', 'Parámetros del sistema', 2);

INSERT INTO formulario (id, formulario_grupo_id, proyecto_id, nombre_form, detalle, observacion, tooltip, orden) VALUES
  (1, 2, 1, 'FrmRoles', 'Roles', '', 'Alta, baja y modificación de roles y sus permisos', 1),
  (2, 2, 1, 'frmUsuarioRolForm', 'Gestionar usuarios', '', 'Roles, autorizaciones y formularios de cada usuario', 2),
  (3, 2, 1, 'FrmCambiarRolSucursal', 'Cambiar rol y sucursal', '', 'Asigna roles y sucursales a un usuario', 3),
  (4, 3, 1, 'FrmAutorizacion', 'Autorizaciones', '', 'Catálogo de autorizaciones', 1),
  (5, 3, 1, 'FrmUsuariosAutorizados', 'Usuarios autorizados', '', 'Otorga y quita autorizaciones a los usuarios', 2),
  (6, 3, 1, 'FrmTransferirAutorizaciones', 'Transferir autorizaciones', '', 'Presta por un tiempo una autorización propia a otro usuario', 3),
  (7, 3, 1, 'FrmTransferirAutorizaciones', 'Mis transferencias activas', '', 'Transferencias vigentes hechas por usted', 4),
  (8, 3, 1, 'FrmTransferirAutorizaciones', 'Todas las transferencias activas', '', 'Transferencias vigentes de todos los usuarios', 5),
  (9, 4, 1, 'FrmRolRestriccion', 'Restricciones por rol', '', 'Secciones y categorías vedadas a cada rol', 1),
  (10, 4, 1, 'FrmRolRestriccionSeccion', 'Secciones restringibles', '', 'Secciones de los formularios que se pueden restringir', 2),
  (11, 5, 1, 'FrmAdministrarLog', 'Administrar operaciones', '', 'Consulta, supervisión y auditoría de operaciones', 1),
  (12, 7, 1, 'FrmFormulario', 'Formularios', '', 'Formularios del sistema, su grupo y sus argumentos', 1),
  (13, 7, 1, 'FrmFormularioGrupo', 'Grupos de formularios', '', 'Grupos del menú principal', 2),
  (14, 7, 1, 'FrmAdmForms', 'Formularios por rol', '', 'Formularios que ve cada rol', 3),
  (15, 7, 1, 'FrmProyectos', 'Proyectos', '', 'Proyectos a los que pertenecen los formularios', 4),
  (16, 8, 1, 'FrmParametro', 'Parámetros', '', 'Parámetros de marcación y reportes', 1);

INSERT INTO formulario_argumento (formulario_id, argumento) VALUES
  (2, 'ClsVariablesSesion.Instancia'),
  (7, 'ClsVariablesSesion.Instancia'), (7, 'False'),
  (8, 'ClsVariablesSesion.Instancia'), (8, 'True'),
  (16, 'MARCACION | REPORTES');

-- ADMINISTRADOR every screen; VENTAS, CAJA and GERENCIA a few.
INSERT INTO formulario_rol (formulario_id, rol_id) VALUES
  (1, 1), (2, 1), (3, 1), (4, 1), (5, 1), (6, 1), (7, 1), (8, 1),
  (9, 1), (10, 1), (11, 1), (12, 1), (13, 1), (14, 1), (15, 1), (16, 1),
  (6, 2), (7, 2),
  (7, 3), (16, 3),
  (3, 4), (5, 4), (8, 4), (11, 4), (16, 4);

INSERT INTO proveedor_categoria (id, descripcion, proveedor_categoria_padre_id) VALUES
  (1, 'Mercaderías', 0),
  (2, 'Alimentos', 1),
  (3, 'Bebidas', 1),
  (4, 'Servicios', 0),
  (5, 'Transporte', 4),
  (6, 'Mantenimiento', 4);

INSERT INTO cliente_categoria (id, descripcion, cliente_categoria_padre_id) VALUES
  (1, 'Minoristas', 0),
  (2, 'Consumidor final', 1),
  (3, 'Comercios', 1),
  (4, 'Mayoristas', 0),
  (5, 'Distribuidores', 4),
  (6, 'Cadenas', 4);

INSERT INTO rol_restriccion_seccion (id, formulario_id, nombre, descripcion) VALUES
  (1, 16, 'btnEliminar', 'Eliminar parámetros'),
  (2, 1, 'btnEliminar', 'Eliminar roles'),
  (3, 6, 'btnConfirmar', 'Confirmar transferencias'),
  (4, 3, 'btnGuardar', 'Guardar roles y sucursales');

INSERT INTO rol_restriccion (id, rol_id, nombre, observaciones) VALUES
  (1, 2, 'Ventas sin bajas', 'No eliminan parámetros ni roles ni operan con proveedores de alimentos.'),
  (2, 3, 'Caja solo minoristas', 'No confirman transferencias ni atienden mayoristas.'),
  (3, 4, 'Gerencia sin servicios', 'Proveedores de servicios y distribuidores los atiende la administración.');

INSERT INTO rol_restriccion_linea (rol_restriccion_id, rol_restriccion_seccion_id, proveedor_categoria_id, cliente_categoria_id) VALUES
  (1, 1, 0, 0), (1, 2, 0, 0), (1, 0, 2, 0),
  (2, 3, 0, 0), (2, 0, 0, 4),
  (3, 0, 4, 5);

INSERT INTO rubro (id, nombre, adicionales) VALUES
  (1, 'Comercio', 'log_categoria=1'),
  (2, 'Servicios', 'log_categoria=2;1'),
  (3, 'Logística', '');
