-- SHERCOGESTIONHOTEL: hotel data (default catalog of the program).
-- Tables, the login procedure and the rows of the look-up tables that no screen writes.

CREATE TABLE dbo.ACCESOAUTO (
    ACIP nvarchar(50),
    ACNOMPC nvarchar(50),
    ACIDEMP int
);
GO

CREATE TABLE dbo.ACCESOSAMANO (
    AMNOMBRE nvarchar(100),
    AMPAX int,
    AMDONDE nvarchar(50),
    AMFECHA date,
    AMEMPEADO int,
    AMFECHASALIDA date
);
GO

CREATE TABLE dbo.ASIGNACIONHABITA (
    AHHABITACION nvarchar(10),
    AHFECHA date,
    AHEMPLEADO int,
    AHFECHAASIG datetime,
    AHOBSERVACION nvarchar(max),
    AHESTADO nvarchar(20),
    AHEMPLEADOASIG int,
    AHCAMBIOSAB nvarchar(5),
    AHIDRESERVA int
);
GO

CREATE TABLE dbo.BLOCK (
    BKID INT IDENTITY(1,1) PRIMARY KEY,
    BKFECHA datetime,
    BKTEXTO nvarchar(max),
    BKUSUARIO int,
    BKVISTO nvarchar(1) DEFAULT 'N',
    BKFECHAVISTO datetime,
    BKRESPUESTA nvarchar(max) DEFAULT '',
    BKUSUARIORESP int,
    BKTELEFONO nvarchar(50),
    BKPROCEDENCIA nvarchar(50)
);
GO

CREATE TABLE dbo.CALEFACCION (
    CFID int NOT NULL PRIMARY KEY,
    CFNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.CATEGORIAPROVEEDORES (
    PROCATID int NOT NULL PRIMARY KEY,
    PROCATNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.CHECKIN (
    CHID INT IDENTITY(1,1) PRIMARY KEY,
    CHNOMBRE nvarchar(50),
    CHAPELLIDO1 nvarchar(50),
    CHAPELLIDO2 nvarchar(50),
    CHDNI nvarchar(20),
    CHTELEFONOMOVIL nvarchar(20),
    CHEMAIL nvarchar(100),
    CHOBSERVACION nvarchar(max),
    CHFECHANACIMIENTO date,
    CHTIPODOC int,
    CHFECHAEXPEDICION date,
    CHFECHACHECK datetime,
    CHVALIDADO int,
    CHRESERVA int,
    CHHABITACION nvarchar(10),
    CHHUESPED nvarchar(50),
    CHSEXO int,
    CHPAIS nvarchar(3),
    CHCP nvarchar(10),
    CHMUNICIPIO nvarchar(100),
    CHPROVINCIA nvarchar(50),
    CHDIRECCION nvarchar(200),
    CHEMPLEADO int
);
GO

CREATE TABLE dbo.CIERRE (
    CRRID INT IDENTITY(1,1) PRIMARY KEY,
    CRRFECHACIERRE date,
    CRREMPLEADO int,
    CRRFECHAACCION datetime,
    CRREFECTIVOPROG decimal(18,2),
    CRREFECTIVOREAL decimal(18,2),
    CRRTARJETAPROG decimal(18,2),
    CRRTARJETAREAL decimal(18,2),
    CRRTRANSFERENCIA decimal(18,2),
    CRRBUZUMPROG decimal(18,2),
    CRRBIZUMREAL decimal(18,2),
    CRRFONDOCAJAHOY decimal(18,2),
    CRRFONDPCAJAAYER decimal(18,2)
);
GO

CREATE TABLE dbo.CIERRESRESTAURANTE (
    CRFECHA date,
    CEUSUARIO int,
    CEFECHAACCON date
);
GO

CREATE TABLE dbo.CLIENTES (
    USID INT IDENTITY(1,1) PRIMARY KEY,
    USNOMBRE nvarchar(50),
    USAPELLIDO1 nvarchar(50),
    USAPELLIDO2 nvarchar(50),
    USEMPRESA nvarchar(100),
    USDNI nvarchar(20),
    USDIRECCION nvarchar(200),
    USCP nvarchar(10),
    USMUNICIPIO nvarchar(100),
    USPROVINCIA nvarchar(50),
    USTELEFONOMOVIL nvarchar(20),
    USEMAIL nvarchar(100),
    USOBSERVACION nvarchar(max),
    USTIPODOC int,
    USGRUPO nvarchar(100),
    USSEXO int,
    USPAIS nvarchar(3),
    USESHUESPED int,
    USNUMSOPORTE nvarchar(50),
    USRESERVA int,
    USFECHANACIMIENTO date,
    USFECHAEXPEDICION date,
    USPARENTESCO nvarchar(2),
    USMENOR int,
    USCODMUNIP nvarchar(5),
    USCADUCIDAD nvarchar(10),
    USCVC nvarchar(4),
    USTARJETA nvarchar(30),
    USPAISNACIMIENTO nvarchar(3),
    USBANCO nvarchar(50)
);
GO

CREATE TABLE dbo.CLIENTESRESERVA (
    USID INT IDENTITY(1,1) PRIMARY KEY,
    USNOMBRE nvarchar(50),
    USAPELLIDO1 nvarchar(50),
    USAPELLIDO2 nvarchar(50),
    USEMPRESA nvarchar(100),
    USDNI nvarchar(20),
    USTELEFONOMOVIL nvarchar(20),
    USEMAIL nvarchar(100),
    USOBSERVACION nvarchar(max),
    USGRUPO nvarchar(100),
    USTARJETA nvarchar(30),
    USCADUCIDAD nvarchar(10),
    USCVC nvarchar(4),
    USRESERVA int
);
GO

CREATE TABLE dbo.COMEDORES (
    COMID int NOT NULL PRIMARY KEY,
    COMNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.CONTROLACCESO (
    CAUSUARIO int,
    CAFECHA datetime,
    CAVERSION nvarchar(50),
    CAPROGRAMA nvarchar(50),
    CAIP nvarchar(50)
);
GO

CREATE TABLE dbo.DETALLEFACTURAS (
    DFACFACNUM int,
    DFACCANTIDAD decimal(18,2),
    DFACPRECIO decimal(18,2),
    DFACCONCEPTO nvarchar(200)
);
GO

CREATE TABLE dbo.DETALLEOCUPACION (
    DOID INT IDENTITY(1,1) PRIMARY KEY,
    DOIDCLIENTE int,
    DONUMHABIACION nvarchar(10),
    DOIDRESERVA int,
    DOFECHA date,
    DODIAS int,
    DOEMPLEADO int,
    DOFECHAEMP datetime,
    DOCHECKOUT nvarchar(1) DEFAULT 'N',
    DOPPREFACTURADA int DEFAULT 0
);
GO

CREATE TABLE dbo.DETALLERESERVAS (
    DRESID INT IDENTITY(1,1) PRIMARY KEY,
    DRESIDHABITACION int,
    DRESPRECIO decimal(18,2),
    DRESDESCUENTO int DEFAULT 0,
    DRESFECHA date,
    DRESHORAINI nvarchar(10),
    DRESHORAFIN nvarchar(10),
    DRESIDHUESPED int,
    DRESIDRESERVA int,
    DRESFECHAINI date,
    DRESFECHAFIN date,
    DRESHABITACION nvarchar(10),
    DRESSUPLETORIA int,
    DRESCUNA int,
    DRESCALENTADOR nvarchar(50) DEFAULT '',
    DRESSUPCAMBHAB decimal(18,2) DEFAULT 0,
    DRESDIASSUP int DEFAULT 0,
    DRESFECHAFIN2 date,
    DRESLLAVEENTREGADA nvarchar(1) DEFAULT 'N',
    DRESFECHALLAVE datetime,
    DRESPAGADO nvarchar(10),
    DRESINVITADO int,
    DRESQUIENINVITA nvarchar(100),
    DRESDONDEINVITA nvarchar(100),
    DRESPAXREAL int,
    DRESSUPCRUZ decimal(18,2),
    DRESFACTURADA nvarchar(10),
    DRESNUMFACT int,
    DRESTIPOHAB int,
    DRESTIPOCAMA int,
    DRESPREFACTURADA int DEFAULT 0,
    DRESSILLA nvarchar(1),
    DRUSOREDUCIDO int,
    DRES2LATE nvarchar(10),
    DRES2LATEHORA nvarchar(10),
    DRES2LATEPRECIO decimal(18,2),
    DRES2CANTIDAD int,
    DRES2SUBRES int,
    DRES2VERCRUZ nvarchar(1),
    DRESOBSERVAPISOS nvarchar(max) DEFAULT ''
);
GO

CREATE TABLE dbo.DETALLERESERVAS2 (
    DRES2ID INT IDENTITY(1,1) PRIMARY KEY,
    DRES2RESERVA int,
    DRES2HABITACION nvarchar(10),
    DRES2DESCUENTO decimal(18,2),
    DRES2PRECIO decimal(18,2),
    DRES2FECHA date,
    DRES2FECHAINI date,
    DRES2FECHAFIN date,
    DRES2PAX int,
    DRES2PAXREAL int,
    DRES2SUPLETORIA int,
    DRES2CUNA int,
    DRES2INVITADO int,
    DRES2QUIENINVITA nvarchar(100),
    DRES2SUPCRUZ decimal(18,2),
    DRES2TIPOHAB int,
    DRES2TIPOCAMA int,
    DRES2SUBRES int,
    DRES2VERCRUZ nvarchar(1),
    DRUSOREDUCIDO int
);
GO

CREATE TABLE dbo.DETALLESALONES (
    DSALID INT IDENTITY(1,1) PRIMARY KEY,
    DSALIDSALON int,
    SALIDRESERVA int,
    DSALRESPONSABLE nvarchar(100),
    DSALTELEFRESP nvarchar(20),
    DSALFECHA date,
    DSALHORAENT nvarchar(10),
    DSALHORASAL nvarchar(10),
    DSALPRECIO decimal(18,2),
    DSALOBSERVACION nvarchar(max),
    DSALFECHAACCION datetime,
    DSALTRABAJADOR int,
    DSALPAGADO int,
    DSALIDEXTRA int,
    DSALESTADO int,
    DSALFECHACANCEL datetime,
    DSALUSUARIOCANCEL int,
    DSALCAUSA nvarchar(max)
);
GO

CREATE TABLE dbo.EMPLEADOS (
    EMID INT IDENTITY(1,1) PRIMARY KEY,
    EMNOMBRE nvarchar(100),
    EMUSUARIO nvarchar(50),
    EMPASS nvarchar(50),
    EMFECHAALTA datetime,
    EMNIVELACCESO int,
    EMUSUARIOALTA int,
    EMEMAIL nvarchar(100),
    EMTELEFONO nvarchar(20),
    EMOKCONDICIONES int
);
GO

CREATE TABLE dbo.EXTRASRESERVA (
    ARID INT IDENTITY(1,1) PRIMARY KEY,
    ARRESERVA int,
    ARHABITACION nvarchar(10),
    ARTIPOPRODICTO int,
    ARCANTIDAD int,
    ARPRECIO decimal(18,2),
    ARFECHA date,
    AREMPLEADO int,
    ARFECHAACCION date,
    AROBSERVACION nvarchar(max),
    ARIVA int,
    ARPREFACTURADA int DEFAULT 0,
    ARCHECKOUT nvarchar(1),
    ARLISTADO int DEFAULT 0,
    ARTIPOSERVICIO nvarchar(50)
);
GO

CREATE TABLE dbo.FACTURAS (
    FACNUM int,
    FACIDRESERVA int,
    FACIDCLIENTE int,
    FACFECHA date,
    FACSUBTOTAL decimal(18,2),
    FACIVA decimal(18,2),
    FACTOTAL decimal(18,2),
    FACSIMPIFICADA int,
    FACEFECTIVO decimal(18,2),
    FACTARJETA decimal(18,2),
    FACTRANSFERENCIA decimal(18,2),
    FACBIZUM decimal(18,2),
    FACPAGADA nvarchar(1),
    FACFECHAACCION datetime,
    FACEMPLEADO int,
    FACCAMBIADODATOS nvarchar(1),
    FACQUIENCAMBIADATOS nvarchar(50),
    FACOBSERVACION nvarchar(max),
    FACSUBTOTAL10 decimal(18,2),
    FACIVA10 decimal(18,2),
    FACTOTAL10 decimal(18,2),
    FACSUBTOTAL21 decimal(18,2),
    FACIVA21 decimal(18,2),
    FACTOTAL21 decimal(18,2),
    FACSUBTOTALX decimal(18,2),
    FACIVAX decimal(18,2),
    FACTOTALX decimal(18,2),
    FACCERRADA int,
    FACTIPOIVA int
);
GO

CREATE TABLE dbo.FACTURASRECTIFICATIVAS (
    FACRID INT IDENTITY(1,1) PRIMARY KEY,
    FACRNUM int,
    FACRNUMFAC int,
    FACRIDRESERVA int,
    FACRIDCLIENTE int,
    FACRFECHA date,
    FACRSUBTOTAL decimal(18,2),
    FACRIVA decimal(18,2),
    FACRTOTAL decimal(18,2),
    FACRSIMPIFICADA int,
    FACRFECHAACCION datetime,
    FACREMPLEADO int,
    FACRPORQUE nvarchar(max),
    FACRCONCEPTO nvarchar(200)
);
GO

CREATE TABLE dbo.FECHAS (
    dia date NOT NULL PRIMARY KEY,
    semana int,
    limitrest int,
    LimiteMenus int,
    LimiteCartas int
);
GO

CREATE TABLE dbo.FECHASCONPRECIO (
    FPID INT IDENTITY(1,1) PRIMARY KEY,
    FPFECHA date,
    FPNUMHABIT nvarchar(10),
    FPPRECIO decimal(18,2),
    FPTIPOHAB int,
    FPTIPOCAMA int,
    FPBLOQUEADA int DEFAULT 0,
    FPBLOQUEADAWEB int DEFAULT 0
);
GO

CREATE TABLE dbo.HABITACIONES (
    HAID INT IDENTITY(1,1) PRIMARY KEY,
    HANUMEROHAB nvarchar(10),
    HANOMBRE nvarchar(50),
    HABANO nvarchar(1),
    HALAVABO nvarchar(1),
    HADUCHA nvarchar(1),
    HAWC nvarchar(1),
    HAREFORMADO nvarchar(1),
    HATIPOHABITACION int,
    HATIPOESTACIA int,
    HAIDCALEFACCION int,
    HAESTADO int DEFAULT 1,
    HAIMAGEN1 nvarchar(200),
    HAIMAGEN2 nvarchar(200),
    HAIMAGEN3 nvarchar(200),
    HAIDCAMA int,
    HAHABIZQ nvarchar(10),
    HAHABDCHA nvarchar(10),
    HAHABENFRENTE nvarchar(10),
    HAPRECIO decimal(18,2),
    HACAPACIDAD int,
    HAANCHOCAMA nvarchar(50),
    HAVISTACRUZ nvarchar(1),
    HASISUPLETORIA nvarchar(1),
    HASILLARUEDAS nvarchar(1),
    HAPLANTA int DEFAULT 1,
    HABLOQUEADA int,
    HAPANEL nvarchar(50)
);
GO

CREATE TABLE dbo.LIBERARHABITACIONES (
    LHHABITACION nvarchar(10),
    LHFECHALIB datetime,
    LHEMPLEADO int
);
GO

CREATE TABLE dbo.LOGINWEB (
    LORESERVA int,
    LOHABITACION nvarchar(10),
    LOCODIGO nvarchar(50),
    LOACCESO int
);
GO

-- Maintenance tasks of Control › Mantenimiento (ControlBloqueadas). MAESTADO: 0 new, 1 in progress,
-- 2 resolved; MABLOQUEA 1 when the task blocked its room (HABITACIONES.HABLOQUEADA).
CREATE TABLE dbo.MANTENIMIENTO (
    MAID INT IDENTITY(1,1) PRIMARY KEY,
    MAFECHA datetime,
    MAEMPLEADO int,
    MAESTANCIA int,
    MAHABITACION nvarchar(10),
    MAASIGNADO int,
    MAACCION nvarchar(50),
    MADETALLE nvarchar(max),
    MAIMAGEN nvarchar(200),
    MABLOQUEA int,
    MAESTADO int,
    MAFECHARESUELTA datetime
);
GO

-- Follow-ups of a maintenance task.
CREATE TABLE dbo.MANTENIMIENTOSEG (
    MSID INT IDENTITY(1,1) PRIMARY KEY,
    MSIDTAREA int,
    MSFECHA datetime,
    MSEMPLEADO int,
    MSTEXTO nvarchar(max),
    MSIMAGEN nvarchar(200)
);
GO

CREATE TABLE dbo.MUNICIPIOS (
    MPCODPROV int,
    MPCODMUCIP int,
    MPMUNICIPIO nvarchar(100)
);
GO

CREATE TABLE dbo.PAISESALFA (
    PALFA3 nvarchar(3) NOT NULL PRIMARY KEY,
    PNOMBRE nvarchar(100)
);
GO

CREATE TABLE dbo.PEDIDOS (
    PDID INT IDENTITY(1,1) PRIMARY KEY,
    PDALBARAN nvarchar(50),
    PDIDPROVEEDOR int,
    PDIDPRODUCTO int,
    PDCANTIDAD decimal(18,2),
    PDPRECIO decimal(18,2),
    PDDESCUENTO decimal(18,2),
    PDFECHA date,
    PDFECHAACCION date,
    PDUSUARIO int
);
GO

CREATE TABLE dbo.PEDIDOSCATEGORIA (
    PCID int NOT NULL PRIMARY KEY,
    PCNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.PEDIDOSFAMILIA (
    PFID int NOT NULL PRIMARY KEY,
    PFNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.PEDIDOSPRODUCTOS (
    PRID int NOT NULL PRIMARY KEY,
    PRNOMBRE nvarchar(100),
    PRIDCATEGORIA int,
    PRIDFAMILIA int,
    PRTIPOBEBIDA int,
    PRTIPOPESO int,
    PRTIPOUNIDAD int,
    PRPESO decimal(18,3),
    PRIVA int
);
GO

CREATE TABLE dbo.PEDIDOSTIPOBEBIDAS (
    PBID int NOT NULL PRIMARY KEY,
    PBNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.PEDIDOSTIPOPESO (
    PPID int NOT NULL PRIMARY KEY,
    PPTIPOPESO nvarchar(20)
);
GO

CREATE TABLE dbo.PEDIDOSUNIDADES (
    PEID int NOT NULL PRIMARY KEY,
    PENOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.PROVEEDORES (
    PROID INT IDENTITY(1,1) PRIMARY KEY,
    PRONOMBRE nvarchar(100),
    PRODIRECCION nvarchar(200),
    PROCP nvarchar(10),
    PROLOCALIDAD nvarchar(100),
    PROPROVINCIA nvarchar(50),
    PROMOVIL nvarchar(20),
    PROFIJO nvarchar(20),
    PROCONTACTO nvarchar(100),
    PROIDCATEGORIA int,
    PROFORMAPAGO nvarchar(50),
    PROOBSERVACION nvarchar(max),
    PROCIF nvarchar(20),
    PROEMAIL nvarchar(100),
    PROBANCO nvarchar(50),
    PROPERIOCIDAD nvarchar(50)
);
GO

CREATE TABLE dbo.PROVINCIAS (
    PROVCOD nvarchar(2) NOT NULL PRIMARY KEY,
    PROVPROVINCIA nvarchar(50)
);
GO

CREATE TABLE dbo.RESERVAS (
    RESID INT IDENTITY(1,1) PRIMARY KEY,
    RESFECHAINI date,
    RESFECHAFIN date,
    RESHORAINI nvarchar(10),
    RESHORASAL nvarchar(10),
    RESEMPLEADO int,
    RESFECHARESERVA date,
    RESIDCLIENTE int,
    RESIDFORMAPAGO int DEFAULT 1,
    RESFECHAPAGO date,
    RESTOTALPAGADOEF decimal(18,2),
    RESPAX int,
    RESOBSERVACION nvarchar(max),
    RESPAGADO nvarchar(1) DEFAULT 'N',
    RESGRUPO nvarchar(100),
    RESIDTIPOCOMIDA int,
    RESPICNIC nvarchar(10),
    RESPRECIOCERRADO decimal(18,2),
    RESCONPRECERRADO nvarchar(10),
    RESESGRUPO nvarchar(1),
    RESPRECIOGRUPO decimal(18,2),
    RESCONPRECIOGRUPO nvarchar(10),
    RESFACSERIE nvarchar(10),
    RESFACNUM int DEFAULT 0,
    RESTOTALPAGADOTRJ decimal(18,2),
    RESTOTALPAGADOTRANS decimal(18,2),
    RESEMPLEADOPAGO int,
    RESFACTSIMPLIFICADA int,
    RESFECHAFIN2 date,
    RESMENORES int,
    RESSINFACTURA nvarchar(10),
    RESCONTADOR int,
    RESCONTADOR2 int,
    RESPROCEDENCIA int,
    RESCAUSASINFACTURA nvarchar(max),
    RESTARJETA nvarchar(30),
    RESCADUCUDAD nvarchar(10),
    RESCVC nvarchar(4),
    RESFECHACORREO datetime,
    RESESTADO int DEFAULT 0,
    RESFECHHACANCEL datetime,
    RESUSUARIOCANCEL int,
    RESOBSCANCEL nvarchar(max),
    RESCHECKOUT nvarchar(1) DEFAULT 'N',
    RESWEB nvarchar(10),
    RESRESERVADOWEB nvarchar(10),
    RESOBSERVAREST nvarchar(max),
    RESOBSERVACOCINA nvarchar(max),
    RESOBSERVAPISOS nvarchar(max),
    RESOBSERVAMANT nvarchar(max),
    RESPRECIOPENSION decimal(18,2),
    RESTIPOPAGO int
);
GO

CREATE TABLE dbo.RESERVASREST (
    RESRID INT IDENTITY(1,1) PRIMARY KEY,
    RESRPAX int,
    RESRNOMBRECOMPLETO nvarchar(150),
    RESRTIPOCOMIDA int,
    RESRFECHARES date,
    RESRHORA nvarchar(10),
    RESREMPLEADO int,
    RESRFECHAACCION date,
    RESROBSERVACION nvarchar(max),
    RESRTELEFONO nvarchar(20),
    RESREMAIL nvarchar(100),
    RESRTIDCOMEDOR int,
    RESRENVIOCORREO int,
    RESRESCARTA nvarchar(10),
    RESENVIADOSMS int,
    RESRTESTADO nvarchar(1)
);
GO

CREATE TABLE dbo.SALONES (
    SALID int NOT NULL PRIMARY KEY,
    SALNOMBRE nvarchar(50),
    SALUSO int
);
GO

CREATE TABLE dbo.TIPOCAMA (
    TCID int NOT NULL PRIMARY KEY,
    TCNOMBRECAMA nvarchar(50),
    TCCAPACIDAD int
);
GO

CREATE TABLE dbo.TIPOCOMIDA (
    TCOID int NOT NULL PRIMARY KEY,
    TCONOMBRE nvarchar(50),
    TCOPRECIO decimal(18,2)
);
GO

CREATE TABLE dbo.TIPOESTADO (
    TEHID int NOT NULL PRIMARY KEY,
    TEHESTADO nvarchar(50)
);
GO

CREATE TABLE dbo.TIPOESTANCIA (
    TEID int NOT NULL PRIMARY KEY,
    TENOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.TIPOHABITACION (
    CHID int NOT NULL PRIMARY KEY,
    CHNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.TIPOPAGOS (
    FPID int NOT NULL PRIMARY KEY,
    FPNOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.TIPOPARENTESCO (
    PACODIGO nvarchar(2) NOT NULL PRIMARY KEY,
    PANOMBRE nvarchar(50)
);
GO

CREATE TABLE dbo.TIPOPROCEDENCIA (
    PRID int NOT NULL PRIMARY KEY,
    PRNOMBRE nvarchar(50),
    PRUSO int
);
GO

CREATE TABLE dbo.TIPOTRAZA (
    TTZID int NOT NULL PRIMARY KEY,
    TTZACCION nvarchar(100)
);
GO

CREATE TABLE dbo.TRAZAS (
    TZFECHA datetime,
    TZEMPLEADO int,
    TZRESERVA int,
    TZIDACCION int,
    TZOBSERVACION nvarchar(max),
    TZHABITACION nvarchar(10),
    TZDONDE int
);
GO

CREATE PROCEDURE dbo.ObtenerEmpleadoNombre
    @Nombre nvarchar(50),
    @pass nvarchar(50)
AS
SELECT EMID, EMNOMBRE, EMUSUARIO, EMPASS, EMNIVELACCESO, EMOKCONDICIONES
FROM dbo.EMPLEADOS
WHERE EMUSUARIO = @Nombre AND EMPASS = @pass;
GO

INSERT INTO dbo.TIPOHABITACION (CHID, CHNOMBRE) VALUES
    (1, N'Individual'),
    (2, N'Doble'),
    (3, N'Triple'),
    (4, N'Familiar'),
    (5, N'Barco');
GO

INSERT INTO dbo.TIPOCAMA (TCID, TCNOMBRECAMA, TCCAPACIDAD) VALUES
    (1, N'Cama individual', 1),
    (2, N'Cama de matrimonio', 2),
    (3, N'Dos camas', 2),
    (4, N'Tres camas', 3),
    (5, N'Matrimonio y dos camas', 4);
GO

INSERT INTO dbo.TIPOCOMIDA (TCOID, TCONOMBRE, TCOPRECIO) VALUES
    (1, N'Desayuno', 6.0),
    (2, N'Solo alojamiento sin servicios', 0),
    (3, N'Media pensión', 18.0),
    (4, N'Pensión completa', 30.0),
    (6, N'Pensión completa', 0),
    (7, N'Media pensión (MP Cena)', 0),
    (8, N'Alojamiento y desayuno (AD)', 0),
    (9, N'Solo alojamiento (SA)', 0),
    (10, N'Merienda', 0),
    (11, N'Comida', 0),
    (12, N'Cena', 0),
    (13, N'Pensión completa (Entran con almuerzo)', 0),
    (14, N'Pensión completa (Entran con cena)', 0),
    (15, N'Media pensión (MP Almuerzo)', 0);
GO

INSERT INTO dbo.TIPOPAGOS (FPID, FPNOMBRE) VALUES
    (1, N'Sin especificar'),
    (2, N'Efectivo'),
    (3, N'Tarjeta'),
    (4, N'Transferencia'),
    (5, N'Bizum');
GO

INSERT INTO dbo.TIPOPROCEDENCIA (PRID, PRNOMBRE, PRUSO) VALUES
    (1, N'Directa', 0),
    (2, N'Teléfono', 0),
    (3, N'Correo electrónico', 0),
    (4, N'Página web', 0),
    (5, N'Agencia', 0);
GO

INSERT INTO dbo.TIPOESTADO (TEHID, TEHESTADO) VALUES
    (1, N'Limpia'),
    (2, N'Sucia'),
    (3, N'Fuera de servicio');
GO

INSERT INTO dbo.TIPOESTANCIA (TEID, TENOMBRE) VALUES
    (1, N'Habitación'),
    (2, N'Salón');
GO

INSERT INTO dbo.TIPOTRAZA (TTZID, TTZACCION) VALUES
    (1, N'Creación de reserva'),
    (2, N'Asignación de huésped'),
    (3, N'Asignación de huésped'),
    (4, N'Eliminación de reserva'),
    (5, N'Modificación de reserva'),
    (6, N'Creación de reserva de restaurante'),
    (7, N'Acción 7'),
    (8, N'Acción 8'),
    (9, N'Modificación de huésped'),
    (10, N'Acción 10'),
    (11, N'Cambio de precio'),
    (12, N'Acción 12'),
    (13, N'Entrega de llave'),
    (14, N'Liberación de habitación'),
    (15, N'Acción 15'),
    (16, N'Cierre diario'),
    (17, N'Añadido extra'),
    (18, N'Eliminado extra'),
    (19, N'Modificación de habitaciones'),
    (20, N'Factura'),
    (21, N'Acción 21'),
    (22, N'Acción 22'),
    (23, N'Check-out sin factura'),
    (24, N'Check-out'),
    (25, N'Acción 25'),
    (26, N'Pedido a proveedor'),
    (27, N'Eliminado pedido'),
    (28, N'Acción 28'),
    (29, N'Añadido plato de menú'),
    (30, N'Eliminado plato de menú'),
    (31, N'Apertura del restaurante'),
    (32, N'Asignación de habitación'),
    (33, N'Reasignación de habitación'),
    (34, N'Acción 34'),
    (35, N'Acción 35'),
    (36, N'Acción 36'),
    (37, N'Acción 37'),
    (38, N'Acción 38'),
    (39, N'Acción 39'),
    (40, N'Acción 40'),
    (41, N'Acción 41'),
    (42, N'Correo de confirmación de restaurante'),
    (43, N'Acción 43'),
    (44, N'Acción 44'),
    (45, N'Acción 45'),
    (46, N'Eliminación de huésped'),
    (47, N'Acción 47'),
    (48, N'Respuesta de tarea'),
    (49, N'Cierre del restaurante'),
    (50, N'Acción 50'),
    (51, N'Copia de reserva');
GO

INSERT INTO dbo.CALEFACCION (CFID, CFNOMBRE) VALUES
    (1, N'Radiador'),
    (2, N'Aire acondicionado'),
    (3, N'Bomba de calor');
GO

INSERT INTO dbo.COMEDORES (COMID, COMNOMBRE) VALUES
    (1, N'Comedor principal'),
    (2, N'Terraza'),
    (3, N'Salón comedor'),
    (5, N'Hospedería');
GO

INSERT INTO dbo.SALONES (SALID, SALNOMBRE, SALUSO) VALUES
    (1, N'Salón grande', 0),
    (2, N'Salón pequeño', 0);
GO

INSERT INTO dbo.PROVINCIAS (PROVCOD, PROVPROVINCIA) VALUES
    (N'02', N'Albacete'),
    (N'03', N'Alicante/Alacant'),
    (N'08', N'Barcelona'),
    (N'28', N'Madrid'),
    (N'41', N'Sevilla'),
    (N'46', N'Valencia/València');
GO

INSERT INTO dbo.MUNICIPIOS (MPCODPROV, MPCODMUCIP, MPMUNICIPIO) VALUES
    (2, 3, N'Albacete'),
    (3, 14, N'Alicante/Alacant'),
    (8, 19, N'Barcelona'),
    (28, 79, N'Madrid'),
    (41, 91, N'Sevilla'),
    (46, 250, N'València');
GO

INSERT INTO dbo.PAISESALFA (PALFA3, PNOMBRE) VALUES
    (N'ESP', N'España'),
    (N'FRA', N'Francia'),
    (N'PRT', N'Portugal'),
    (N'DEU', N'Alemania'),
    (N'ITA', N'Italia'),
    (N'GBR', N'Reino Unido'),
    (N'USA', N'Estados Unidos');
GO

INSERT INTO dbo.TIPOPARENTESCO (PACODIGO, PANOMBRE) VALUES
    (N'00', N'(Sin parentesco)'),
    (N'AB', N'Abuelo/a'),
    (N'CY', N'Cónyuge'),
    (N'HJ', N'Hijo/a'),
    (N'HR', N'Hermano/a'),
    (N'NI', N'Nieto/a'),
    (N'PM', N'Padre o madre'),
    (N'SB', N'Sobrino/a'),
    (N'TI', N'Tío/a'),
    (N'TU', N'Tutor/a'),
    (N'OT', N'Otro');
GO

INSERT INTO dbo.PEDIDOSCATEGORIA (PCID, PCNOMBRE) VALUES
    (1, N'Alimentación'),
    (2, N'Bebidas'),
    (3, N'Limpieza');
GO

INSERT INTO dbo.PEDIDOSFAMILIA (PFID, PFNOMBRE) VALUES
    (1, N'Carnes'),
    (2, N'Verduras'),
    (3, N'Refrescos'),
    (4, N'Vinos'),
    (5, N'Droguería');
GO

INSERT INTO dbo.PEDIDOSTIPOBEBIDAS (PBID, PBNOMBRE) VALUES
    (1, N'Sin alcohol'),
    (2, N'Con alcohol');
GO

INSERT INTO dbo.PEDIDOSTIPOPESO (PPID, PPTIPOPESO) VALUES
    (1, N'kg'),
    (2, N'g'),
    (3, N'l'),
    (4, N'ml');
GO

INSERT INTO dbo.PEDIDOSUNIDADES (PEID, PENOMBRE) VALUES
    (1, N'Unidad'),
    (2, N'Caja'),
    (3, N'Botella'),
    (4, N'Garrafa');
GO

INSERT INTO dbo.CATEGORIAPROVEEDORES (PROCATID, PROCATNOMBRE) VALUES
    (1, N'Alimentación'),
    (2, N'Bebidas'),
    (3, N'Limpieza'),
    (4, N'Mantenimiento');
GO

INSERT INTO dbo.EMPLEADOS (EMNOMBRE, EMUSUARIO, EMPASS, EMFECHAALTA, EMNIVELACCESO, EMUSUARIOALTA, EMEMAIL, EMTELEFONO, EMOKCONDICIONES) VALUES
    (N'Administrador', N'admin', N'admin', NULL, 10, NULL, NULL, NULL, 1);
GO

-- The opening cash float: Cierre diario starts from the float of the last closing.
INSERT INTO dbo.CIERRE (CRRFONDOCAJAHOY) VALUES (0);
GO
