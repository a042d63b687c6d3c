-- TPVHOSPEDERIA: point-of-sale products, their categories and the restaurant menus.

CREATE TABLE dbo.Productos (
    IDProducto int NOT NULL PRIMARY KEY,
    Nombre nvarchar(100),
    Precio decimal(18,2),
    IVA int,
    EnUso int,
    IDCategoria int,
    FinDeSemana decimal(18,2)
);
GO

CREATE TABLE dbo.Categorias (
    CATID int NOT NULL PRIMARY KEY,
    CATNombre nvarchar(50),
    CATEXTRA int
);
GO

CREATE TABLE dbo.TIPOSMENU (
    MEUID int NOT NULL PRIMARY KEY,
    MEUNOMBRE nvarchar(50),
    MEUPRECIO decimal(18,2),
    metexto nvarchar(max)
);
GO

CREATE TABLE dbo.CATEGORIAMENU (
    CMID int NOT NULL PRIMARY KEY,
    CMNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.MENUS (
    MUID INT IDENTITY(1,1) PRIMARY KEY,
    MUFECHA date,
    MUTIPOMENU int,
    MUCATEGORIA int,
    MUNOMBRE nvarchar(100),
    MUEMPLEADO int,
    MUACCION datetime,
    MUIDINFANTIL int,
    MUDISPONIBLES int
);
GO

INSERT INTO dbo.Categorias (CATID, CATNombre, CATEXTRA) VALUES
    (10, N'Comedor', 0),
    (21, N'Desayunos extra', 0),
    (22, N'Comidas extra', 0),
    (23, N'Cenas extra', 0),
    (24, N'Pensión completa extra', 0);
GO

INSERT INTO dbo.Productos (IDProducto, Nombre, Precio, IVA, EnUso, IDCategoria, FinDeSemana) VALUES
    (339, N'Desayuno incluido', 6.0, 10, 1, 10, 7.0),
    (356, N'Comida incluida', 30.0, 10, 1, 10, 34.0),
    (359, N'Salón', 0.0, 10, 1, 10, 0.0),
    (363, N'Cena incluida', 18.0, 10, 1, 10, 20.0),
    (400, N'Comida', 15.0, 10, 1, 10, 18.0),
    (401, N'Cena', 15.0, 10, 1, 10, 18.0),
    (410, N'Desayuno extra', 6.0, 10, 1, 21, 7.0),
    (411, N'Comida extra', 15.0, 10, 1, 22, 18.0),
    (412, N'Cena extra', 15.0, 10, 1, 23, 18.0),
    (413, N'Pensión completa extra', 30.0, 10, 1, 24, 34.0);
GO

INSERT INTO dbo.TIPOSMENU (MEUID, MEUNOMBRE, MEUPRECIO, metexto) VALUES
    (1, N'Menú del día', 15.0, N'Menú del día'),
    (2, N'Menú fin de semana', 18.0, N'Menú de fin de semana'),
    (3, N'Infantil', 9.0, N'Menú infantil');
GO

INSERT INTO dbo.CATEGORIAMENU (CMID, CMNOMBRE) VALUES
    (1, N'Primeros'),
    (2, N'Segundos'),
    (3, N'Postres');
GO
