-- The system's own tables of company 01 (web.config "empresa": a company's table is named tabla_empresa), plainest form.
CREATE TABLE gen_config_01 (parametro varchar(50), grupo varchar(50), valor varchar(100));
CREATE TABLE ter_tercero_01 (codigo varchar(20) PRIMARY KEY, nombre varchar(100));
CREATE TABLE cat_catalogo_01 (codigo varchar(20) PRIMARY KEY, descripcion varchar(100));
CREATE TABLE equ_equipo_01 (codigo varchar(20) PRIMARY KEY, descripcion varchar(100), tercero varchar(20));
INSERT INTO gen_config_01 VALUES ('fechaclientes', 'interfaz', '20250101000000'), ('fechaequipos', 'interfaz', '20250101000000'),
    ('fecharepuestos', 'interfaz', '20250101000000');
