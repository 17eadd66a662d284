-- Stand-in for the client's ERP, which cannot be had here: a PostgreSQL database with only the tables and columns
-- that the templates in src/plantillas read, and a few rows each. The ERP keeps its dates as yyyyMMdd text.
CREATE TABLE clientes (codigo varchar(20) PRIMARY KEY, nombre varchar(100), fecha char(8));
CREATE TABLE equipos (codigo varchar(20) PRIMARY KEY, descripcion varchar(100), cliente varchar(20), fecha char(8));
CREATE TABLE items (referencia varchar(20) PRIMARY KEY, descripcion varchar(100), fecha char(8));
CREATE TABLE existencias (referencia varchar(20), bodega varchar(20), cantidad numeric);
INSERT INTO clientes VALUES ('C001', 'TRANSPORTES ANDINOS', '20240110'), ('C002', 'MINERA DEL SUR', '20250301'),
    ('C003', 'AGRICOLA LA PAZ', '20250615');
INSERT INTO equipos VALUES ('E001', 'CAMION 4X4', 'C001', '20240115'), ('E002', 'CARGADOR FRONTAL', 'C001', '20250305'),
    ('E003', 'TRACTOR', 'C003', '20250620');
INSERT INTO items VALUES ('R001', 'FILTRO DE ACEITE MOTOR', '20240120'), ('R002', 'Filtro aceite hidraulico', '20250310'),
    ('R003', 'FILTRO DE AIRE', '20250625'), ('R004', 'ACEITE FILTRADO 10%', '20250701');
INSERT INTO existencias VALUES ('R001', 'PRINCIPAL', 12), ('R001', 'NORTE', 3), ('R002', 'PRINCIPAL', 5);
