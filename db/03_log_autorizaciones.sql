-- Operations log with its categories (a two-level tree, each visible to some roles), and
-- authorizations granted to users. usuario_autorizado.vencimiento '1900-01-01 00:00:00' = permanent.

CREATE TABLE log_categoria (
  id INT AUTO_INCREMENT PRIMARY KEY,
  log_categoria_padre_id INT NOT NULL DEFAULT 0,
  descripcion VARCHAR(150) NOT NULL DEFAULT '',
  orden INT NOT NULL DEFAULT 0,
  baja TINYINT(1) NOT NULL DEFAULT 0
);

CREATE TABLE log_categoria_rol (
  id INT AUTO_INCREMENT PRIMARY KEY,
  log_categoria_id INT NOT NULL DEFAULT 0,
  rol_id INT NOT NULL DEFAULT 0
);

-- Review: *_fechahora NULL = not yet; *_usuario_id / notificado_coordinador_id = who did it.
CREATE TABLE log (
  id INT AUTO_INCREMENT PRIMARY KEY,
  log_categoria_id INT NOT NULL DEFAULT 0,
  usuario_id INT NOT NULL DEFAULT 0,
  fechahora DATETIME NULL,
  tabla VARCHAR(64) NOT NULL DEFAULT '',
  clave VARCHAR(45) NOT NULL DEFAULT '',
  log TEXT NULL,
  adicionales TEXT NULL,
  puntos DECIMAL(12,2) NOT NULL DEFAULT 0,
  puntos_cotizados DECIMAL(12,2) NOT NULL DEFAULT 0,
  supervisado_usuario_id INT NOT NULL DEFAULT 0,
  supervisado_fechahora DATETIME NULL,
  auditado_usuario_id INT NOT NULL DEFAULT 0,
  auditado_fechahora DATETIME NULL,
  notificado_usuario_fechahora DATETIME NULL,
  notificado_coordinador_id INT NOT NULL DEFAULT 0,
  notificado_coordinador_fechahora DATETIME NULL,
  usuario_carga_manual_id INT NOT NULL DEFAULT 0,
  frm_origen VARCHAR(100) NOT NULL DEFAULT '',
  KEY (fechahora), KEY (log_categoria_id)
);

CREATE TABLE autorizacion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(100) NOT NULL DEFAULT '',
  descripcion VARCHAR(255) NOT NULL DEFAULT '',
  activo TINYINT(1) NOT NULL DEFAULT 1
);

CREATE TABLE usuario_autorizado (
  id INT AUTO_INCREMENT PRIMARY KEY,
  usuario_id INT NOT NULL DEFAULT 0,
  autorizado_id INT NOT NULL DEFAULT 0,
  inicio DATETIME NULL,
  vencimiento DATETIME NOT NULL DEFAULT '1900-01-01 00:00:00',
  usuario_autoriza_id INT NOT NULL DEFAULT 0
);

-- Ids 1..7 are leaf categories (rubro rows refer to 1 and 2); 8..10 are their parents.
INSERT INTO log_categoria (id, log_categoria_padre_id, descripcion, orden, baja) VALUES
  (1, 9, 'VENTA MOSTRADOR', 1, 0),
  (2, 9, 'ANULACION FACTURA', 2, 0),
  (3, 10, 'CIERRE DE CAJA', 1, 0),
  (4, 8, 'MODIFICACION ROL', 1, 0),
  (5, 8, 'ELIMINACION ROL', 2, 0),
  (6, 8, 'CAMBIO DE ROL Y SUCURSAL', 3, 0),
  (7, 9, 'DESCUENTO ESPECIAL', 3, 1),
  (8, 0, 'ROLES Y USUARIOS', 1, 0),
  (9, 0, 'VENTAS', 2, 0),
  (10, 0, 'CAJA', 3, 0);

-- ADMINISTRADOR sees every category, GERENCIA sales and cash, VENTAS and CAJA their own.
INSERT INTO log_categoria_rol (log_categoria_id, rol_id) VALUES
  (1, 1), (2, 1), (3, 1), (4, 1), (5, 1), (6, 1), (7, 1), (8, 1), (9, 1), (10, 1),
  (1, 4), (2, 4), (3, 4), (7, 4), (9, 4), (10, 4),
  (1, 2), (9, 2), (3, 3), (10, 3);

INSERT INTO log (log_categoria_id, usuario_id, fechahora, tabla, clave, log, puntos, puntos_cotizados,
                 supervisado_usuario_id, supervisado_fechahora, auditado_usuario_id, auditado_fechahora,
                 notificado_usuario_fechahora, notificado_coordinador_id, notificado_coordinador_fechahora,
                 usuario_carga_manual_id, frm_origen) VALUES
  (1, 2, NOW() - INTERVAL 20 DAY, 'factura', '0003-00000101', 'Venta al contado por 15.000', 3, 1500, 5, NOW() - INTERVAL 19 DAY, 1, NOW() - INTERVAL 18 DAY, NOW() - INTERVAL 17 DAY, 5, NOW() - INTERVAL 17 DAY, 0, 'FrmFacturacion'),
  (1, 2, NOW() - INTERVAL 12 DAY, 'factura', '0003-00000117', 'Venta con tarjeta por 8.200', 2, 1000, 5, NOW() - INTERVAL 11 DAY, 0, NULL, NULL, 0, NULL, 0, 'FrmFacturacion'),
  (1, 3, NOW() - INTERVAL 9 DAY, 'factura', '0003-00000122', 'Venta al contado por 4.300', 1, 500, 0, NULL, 0, NULL, NULL, 0, NULL, 0, 'FrmFacturacion'),
  (2, 3, NOW() - INTERVAL 8 DAY, 'factura', '0003-00000122', 'Anulación: error en el importe', -1, -500, 5, NOW() - INTERVAL 7 DAY, 1, NOW() - INTERVAL 6 DAY, NULL, 0, NULL, 0, 'FrmFacturacion'),
  (3, 3, NOW() - INTERVAL 5 DAY, 'caja_operacion', '41', 'Cierre de caja con diferencia de 120', 0, 0, 0, NULL, 0, NULL, NULL, 0, NULL, 0, 'FrmCaja'),
  (1, 5, NOW() - INTERVAL 3 DAY, 'factura', '0001-00000045', 'Venta mayorista cargada a mano', 5, 2500, 0, NULL, 0, NULL, NULL, 0, NULL, 1, 'FrmAdministrarLog'),
  (4, 1, NOW() - INTERVAL 2 DAY, 'rol', '2', 'adicionales: PERMISOS= -> PERMISOS=MODIFICAR PRECIOS', 0, 0, 0, NULL, 0, NULL, NULL, 0, NULL, 0, 'FrmRoles'),
  (6, 1, NOW() - INTERVAL 1 DAY, 'usuario_rol', '3', 'El usuario GÓMEZ MARÍA tenia lo siguiente, en sucursales: SUCURSAL CENTRO, roles nuevos: CAJA, por el usuario SISTEMA ADMINISTRADOR', 0, 0, 1, NOW() - INTERVAL 20 HOUR, 0, NULL, NOW() - INTERVAL 10 HOUR, 0, NULL, 0, 'FrmCambiarRolSucursal');

INSERT INTO autorizacion (id, nombre, descripcion, activo) VALUES
  (1, 'ELIMINAR PARAMETRO', 'Permite eliminar parámetros del sistema.', 1),
  (2, 'ANULAR FACTURA', 'Permite anular facturas emitidas.', 1),
  (3, 'MODIFICAR PRECIOS', 'Permite cambiar el precio de venta de un producto.', 1),
  (4, 'CERRAR CAJA', 'Permite cerrar la caja de otro usuario.', 1),
  (5, 'AUTORIZAR DESCUENTO', 'Permite autorizar descuentos mayores al 10%.', 1),
  (6, 'VER COSTOS', 'Permite ver el costo de los productos.', 0);

-- Permanent grants, then loans (inicio/vencimiento, lent by usuario_autoriza_id): active ones by
-- admin (1) and by asosa (5), and one already expired.
INSERT INTO usuario_autorizado (usuario_id, autorizado_id, inicio, vencimiento, usuario_autoriza_id) VALUES
  (1, 1, NULL, '1900-01-01 00:00:00', 0),
  (1, 2, NULL, '1900-01-01 00:00:00', 0),
  (1, 3, NULL, '1900-01-01 00:00:00', 0),
  (1, 4, NULL, '1900-01-01 00:00:00', 0),
  (1, 5, NULL, '1900-01-01 00:00:00', 0),
  (5, 2, NULL, '1900-01-01 00:00:00', 0),
  (5, 5, NULL, '1900-01-01 00:00:00', 0),
  (2, 3, NULL, '1900-01-01 00:00:00', 0),
  (2, 4, NOW() - INTERVAL 1 HOUR, NOW() + INTERVAL 1 DAY, 1),
  (3, 2, NOW() - INTERVAL 2 DAY, NOW() + INTERVAL 3 DAY, 1),
  (3, 4, NOW() - INTERVAL 10 DAY, NOW() - INTERVAL 9 DAY, 1),
  (2, 5, NOW() - INTERVAL 3 HOUR, NOW() + INTERVAL 5 HOUR, 5);
