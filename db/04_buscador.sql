-- Documents that the quick-search panel (Buscador) finds by number, the clients and suppliers
-- they name, cash registers (no rows: nothing opens one) and the parameters that switch each
-- searcher on.
-- Company 1 owns branches 1, 2, 3; the rows of branch 4 (company 2) must never be found.

CREATE TABLE entidad (
  id INT AUTO_INCREMENT PRIMARY KEY,
  ApeyNom VARCHAR(150) NOT NULL DEFAULT ''
);

CREATE TABLE orden (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  nro_orden VARCHAR(13) NOT NULL DEFAULT '',
  cliente_id INT NOT NULL DEFAULT 0
);

CREATE TABLE factura (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  prefijo VARCHAR(5) NOT NULL DEFAULT '',
  tipo VARCHAR(2) NOT NULL DEFAULT '',
  nro_factura VARCHAR(13) NOT NULL DEFAULT '',
  ticket_proforma VARCHAR(20) NOT NULL DEFAULT '',
  fecha DATETIME NULL,
  tipo_entidad VARCHAR(20) NOT NULL DEFAULT '',
  entidad_id INT NOT NULL DEFAULT 0
);

CREATE TABLE recibo (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  prefijo VARCHAR(5) NOT NULL DEFAULT '',
  tipo VARCHAR(2) NOT NULL DEFAULT '',
  nro_recibo VARCHAR(13) NOT NULL DEFAULT '',
  cliente_id INT NOT NULL DEFAULT 0
);

CREATE TABLE presupuesto (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  nro_presupuesto VARCHAR(13) NOT NULL DEFAULT '',
  cliente_id INT NOT NULL DEFAULT 0
);

CREATE TABLE tramite (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  numero INT NOT NULL DEFAULT 0,
  cliente_id INT NOT NULL DEFAULT 0,
  beneficiario_id INT NOT NULL DEFAULT 0
);

CREATE TABLE remito (
  id INT AUTO_INCREMENT PRIMARY KEY,
  sucursal_id INT NOT NULL DEFAULT 0,
  tipo VARCHAR(20) NOT NULL DEFAULT '',
  num_remito VARCHAR(13) NOT NULL DEFAULT '',
  entidad_origen_id INT NOT NULL DEFAULT 0,
  entidad_destino_id INT NOT NULL DEFAULT 0
);

CREATE TABLE caja (
  id INT AUTO_INCREMENT PRIMARY KEY,
  nombre VARCHAR(60) NOT NULL DEFAULT ''
);

CREATE TABLE caja_operacion (
  id INT AUTO_INCREMENT PRIMARY KEY,
  caja_id INT NOT NULL DEFAULT 0,
  apertura DATETIME NULL,
  cierre DATETIME NULL
);

INSERT INTO entidad (id, ApeyNom) VALUES
  (1, 'García, Roberto'),
  (2, 'López, Marta'),
  (3, 'Distribuidora Patagónica S.A.'),
  (4, 'Fernández, Carlos'),
  (5, 'Martínez, Sofía');

-- Order 123 exists in branches 1 and 2 (two results) and in branch 4 (not found).
INSERT INTO orden (sucursal_id, nro_orden, cliente_id) VALUES
  (1, '0001-00000123', 1),
  (2, '0002-00000123', 2),
  (3, '0003-00000124', 1),
  (4, '0001-00000123', 4);

-- Order tickets are found on the day they were made: the seed dates them at load time.
INSERT INTO factura (sucursal_id, prefijo, tipo, nro_factura, ticket_proforma, fecha, tipo_entidad, entidad_id) VALUES
  (1, 'FC', 'A', '0001-00000123', 'E 00000012', NOW(), 'CLIENTE', 1),
  (3, 'FC', 'B', '0003-00000456', 'L 00000012', NOW(), 'CLIENTE', 2),
  (2, 'FC', 'A', '0005-00000123', '', '2024-03-01 10:00:00', 'PROVEEDOR', 3),
  (4, 'FC', 'A', '0001-00000123', 'E 00000012', NOW(), 'CLIENTE', 4),
  (4, 'FC', 'A', '0005-00000123', '', '2024-03-01 10:00:00', 'PROVEEDOR', 3);

INSERT INTO recibo (sucursal_id, prefijo, tipo, nro_recibo, cliente_id) VALUES
  (1, 'RC', 'X', '0001-00000045', 1),
  (4, 'RC', 'X', '0001-00000045', 4);

INSERT INTO presupuesto (sucursal_id, nro_presupuesto, cliente_id) VALUES
  (2, '0002-00000078', 2),
  (4, '0002-00000078', 4);

INSERT INTO tramite (sucursal_id, numero, cliente_id, beneficiario_id) VALUES
  (3, 31, 1, 5),
  (4, 31, 4, 4);

INSERT INTO remito (sucursal_id, tipo, num_remito, entidad_origen_id, entidad_destino_id) VALUES
  (1, 'PROVEEDOR', '0007-00000089', 3, 0),
  (3, 'CLIENTE', '0003-00000089', 0, 2),
  (4, 'PROVEEDOR', '0007-00000089', 3, 0);

-- Product and work searches are left to the host form, which has none: they stay off.
INSERT INTO parametro (nombre, valor, descripcion, sucursal_id, acceso, aplicable, adicionales) VALUES
  ('BUSCADOR MENU', '1', '1=Agrega al menú colapsable la opción de Buscador de Funciones en el Menu. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR ORDEN TRABAJO', '1', '1=Agrega al menú colapsable la opción de Buscador de Órdenes de Trabajo. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR PRODUCTO', '0', '1=Agrega al menú colapsable la opción de Buscador de Productos. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR TRABAJO', '0', '1=Agrega al menú colapsable la opción de Buscador de Trabajos. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR PRESUPUESTO', '1', '1=Agrega al menú colapsable la opción de Buscador de Presupuestos. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR FACTURA', '1', '1=Agrega al menú colapsable la opción de Buscador de Facturas. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR RECIBO', '1', '1=Agrega al menú colapsable la opción de Buscador de Recibos. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR FACTURA ID', '1', '1=Agrega al menú colapsable la opción de Buscador de Factura. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR TRAMITE', '1', '1=Agrega al menú colapsable la opción de Buscador de Tramites. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR COMANDA', '1', '1=Agrega al menú colapsable la opción de Buscador de Nro de Comanda. 0=No lo agrega.', 0, 0, '', ''),
  ('BUSCADOR REMITO PROVEEDOR CLIENTE', '1', '1=Agrega al menú colapsable la opción de Buscador de Nro de Remito de Proveedor / Cliente. 0=No lo agrega.', 0, 0, '', ''),
  ('CANTIDAD RESULTADOS BUSCADOR RAPIDO', '10', 'Cantidad máxima de resultados que el buscador rápido muestra uno por uno.', 0, 0, '', '');
