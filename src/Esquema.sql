-- Builds the database the first time the program starts. VerificarEstructuraBase adds the rest.
CREATE TABLE Empresas (
    IdEmpresa INTEGER PRIMARY KEY,
    CUIT nvarchar(13),
    Descripcion nvarchar(50),
    Domicilio nvarchar(50),
    Localidad nvarchar(50),
    Activa nvarchar(1)
);
CREATE TABLE Empleados (
    IdEmpleado INTEGER PRIMARY KEY,
    Empresa INTEGER,
    CUIL nvarchar(13),
    Nombre nvarchar(50),
    Ingreso DATETIME,
    Afiliado nvarchar(1),
    Activo nvarchar(1)
);
CREATE TABLE Declaras (
    IdDeclara INTEGER PRIMARY KEY,
    Periodo INTEGER,
    Tipo nvarchar(1),
    Empresa INTEGER,
    Empleado INTEGER,
    Remuneracion NUMERIC(12,2),
    Aporte NUMERIC(12,2),
    Cuota NUMERIC(12,2),
    Otros NUMERIC(12,2),
    Intereses NUMERIC(12,2)
);
CREATE TABLE Envios (
    IdEnvio INTEGER PRIMARY KEY,
    Empresa INTEGER,
    Periodo INTEGER,
    Tipo nvarchar(1),
    Vencimiento nvarchar(8),
    SegundoVencimiento nvarchar(8),
    Empleados INTEGER,
    Afiliados INTEGER,
    TotalAporte NUMERIC(12,2),
    TotalCuota NUMERIC(12,2),
    TotalOtros NUMERIC(12,2),
    TotalIntereses NUMERIC(12,2),
    TotalDeposito NUMERIC(12,2),
    FechaGeneracion DATETIME
);
CREATE TABLE Dominios (
    IdDominio nvarchar(10) PRIMARY KEY,
    DatoTexto nvarchar(100),
    DatoNumerico NUMERIC(12,4)
);
INSERT INTO Dominios ( IdDominio, DatoTexto, DatoNumerico ) VALUES
    ('VTODIA', 'Día del mes siguiente al período en que vence la declaración', 15),
    ('VTOPEL', 'Día del mes siguiente al período en que vence el pago electrónico', 20),
    ('TASINT', 'Tasa de interés mensual por pago al segundo vencimiento, en %', 3),
    ('MINCUO', 'Cuota mínima del afiliado', 1500),
    ('PORAPO', 'Porcentaje de aporte sobre la remuneración', 2),
    ('PORCUO', 'Porcentaje de cuota sobre la remuneración del afiliado', 3);
