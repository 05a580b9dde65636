-- CarService Manager: database, tables, views, start-up procedures and the rows a new
-- installation needs. Load on a clean server with:  mysql < db/carservicemanager.sql
-- First user: ADMIN, password admin (stored as typed; frmLogin compares it as typed).

SET NAMES utf8mb4;

CREATE DATABASE IF NOT EXISTS carservicemanager DEFAULT CHARACTER SET utf8mb4;
USE carservicemanager;

-- ---------------------------------------------------------------------------------------------
-- Company, version, licence, users and permissions
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS Setup (
    SetupID                 VARCHAR(10) NOT NULL,
    Nombre                  VARCHAR(100),
    Email                   VARCHAR(100),
    RegContribuyente        VARCHAR(100),
    Contacto                VARCHAR(100),
    Direccion1              VARCHAR(150),
    Direccion2              VARCHAR(150),
    Ciudad                  VARCHAR(60),
    Estado                  VARCHAR(60),
    CodigoPostal            VARCHAR(50),
    Pais                    VARCHAR(60),
    Telefono1               VARCHAR(50),
    Telefono2               VARCHAR(50),
    SMTP_ActivarSeguimiento VARCHAR(5),
    SMTP_Email              VARCHAR(100),
    SMTP_Password           VARCHAR(100),
    SMTP_TipoDeCuenta       VARCHAR(100),
    SMTP_Puerto             VARCHAR(10),
    IMP_Nombre              VARCHAR(20),
    IMP_Porcentaje          DECIMAL(10,4),
    RutaRespaldo            VARCHAR(255),
    PRIMARY KEY (SetupID)
);

CREATE TABLE IF NOT EXISTS Version (
    SetupID     VARCHAR(10) NOT NULL,
    VersionID   VARCHAR(10),
    Descripcion VARCHAR(100),
    PRIMARY KEY (SetupID)
);

CREATE TABLE IF NOT EXISTS Licencia (
    SetupID           VARCHAR(10) NOT NULL,
    LlaveDeActivacion TEXT,
    Hash              VARCHAR(255),
    PRIMARY KEY (SetupID)
);

CREATE TABLE IF NOT EXISTS Usuarios (
    UsuarioID VARCHAR(20) NOT NULL,
    Nombre    VARCHAR(100),
    Password  VARCHAR(50) COLLATE utf8mb4_bin,
    PRIMARY KEY (UsuarioID)
);

CREATE TABLE IF NOT EXISTS UsuariosConcurrentes (
    UsuarioID      VARCHAR(20) NOT NULL,
    UltimoRegistro DATETIME,
    PRIMARY KEY (UsuarioID)
);

CREATE TABLE IF NOT EXISTS BaseParaPermisos (
    ElementoID     VARCHAR(10) NOT NULL,
    Modulo         VARCHAR(60),
    TipoDeElemento VARCHAR(30),
    Nombre         VARCHAR(100),
    PRIMARY KEY (ElementoID)
);

CREATE TABLE IF NOT EXISTS PermisosAUsuarios (
    UsuarioID      VARCHAR(20) NOT NULL,
    ElementoID     VARCHAR(10) NOT NULL,
    Modulo         VARCHAR(60),
    Nombre         VARCHAR(100),
    TipoDeElemento VARCHAR(30),
    PRIMARY KEY (UsuarioID, ElementoID)
);

-- ---------------------------------------------------------------------------------------------
-- Catalogues
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS Clientes (
    ClienteID         VARCHAR(20) NOT NULL,
    Nombre            VARCHAR(100),
    Email             VARCHAR(100),
    RegContribuyente  VARCHAR(20),
    SetupID           VARCHAR(10),
    Status            VARCHAR(20),
    Contacto          VARCHAR(100),
    Direccion1        VARCHAR(150),
    Direccion2        VARCHAR(150),
    Ciudad            VARCHAR(60),
    Estado            VARCHAR(60),
    CodigoPostal      VARCHAR(10),
    Pais              VARCHAR(60),
    Telefono1         VARCHAR(30),
    Telefono2         VARCHAR(30),
    PctjeDescuento    DECIMAL(10,4),
    DiasDeCredito     INT,
    LimiteDeCredito   DECIMAL(15,2),
    CreditoDisponible DECIMAL(15,2),
    Comentarios       TEXT,
    PRIMARY KEY (ClienteID)
);

CREATE TABLE IF NOT EXISTS Proveedores (
    ProveedorID       VARCHAR(20) NOT NULL,
    Nombre            VARCHAR(100),
    Email             VARCHAR(100),
    RegContribuyente  VARCHAR(20),
    Status            VARCHAR(20),
    Contacto          VARCHAR(100),
    Direccion1        VARCHAR(150),
    Direccion2        VARCHAR(150),
    Ciudad            VARCHAR(60),
    Estado            VARCHAR(60),
    CodigoPostal      VARCHAR(10),
    Pais              VARCHAR(60),
    Telefono1         VARCHAR(30),
    Telefono2         VARCHAR(30),
    PctjeDescuento    DECIMAL(10,4),
    DiasDeCredito     INT,
    LimiteDeCredito   DECIMAL(15,2),
    CreditoDisponible DECIMAL(15,2),
    Comentarios       TEXT,
    PRIMARY KEY (ProveedorID)
);

CREATE TABLE IF NOT EXISTS Marcas (
    MarcaID VARCHAR(20) NOT NULL,
    Marca   VARCHAR(60),
    Status  VARCHAR(1),
    PRIMARY KEY (MarcaID)
);

CREATE TABLE IF NOT EXISTS Modelos (
    MarcaID    VARCHAR(20) NOT NULL,
    ModeloID   VARCHAR(20) NOT NULL,
    Modelo     VARCHAR(60),
    AnoInicial VARCHAR(4),
    AnoFinal   VARCHAR(4),
    Status     VARCHAR(1),
    PRIMARY KEY (MarcaID, ModeloID)
);

CREATE TABLE IF NOT EXISTS Anos (
    Ano VARCHAR(4) NOT NULL,
    PRIMARY KEY (Ano)
);

CREATE TABLE IF NOT EXISTS Vehiculos (
    VehiculoID VARCHAR(20) NOT NULL,
    Placas     VARCHAR(20),
    MarcaID    VARCHAR(20),
    ModeloID   VARCHAR(20),
    Ano        VARCHAR(4),
    Color      VARCHAR(30),
    VIN        VARCHAR(30),
    SetupID    VARCHAR(10),
    PRIMARY KEY (VehiculoID)
);

CREATE TABLE IF NOT EXISTS Mecanicos (
    MecanicosID     VARCHAR(20) NOT NULL,
    RFC             VARCHAR(20),
    Nombre          VARCHAR(100),
    Estatus         VARCHAR(20),
    SetupID         VARCHAR(10),
    Direccion       VARCHAR(150),
    Ciudad          VARCHAR(60),
    CodigoPostal    VARCHAR(10),
    Telefono        VARCHAR(30),
    PctjeMObra      DECIMAL(10,4),
    ImportexTrabajo DECIMAL(15,2),
    FormaPago       VARCHAR(30),
    Comentarios     TEXT,
    PRIMARY KEY (MecanicosID)
);

CREATE TABLE IF NOT EXISTS ManoDeObra (
    ManoDeObraID VARCHAR(20) NOT NULL,
    Descripcion  VARCHAR(150),
    Costo        DECIMAL(15,2),
    SetupID      VARCHAR(10),
    PRIMARY KEY (ManoDeObraID)
);

CREATE TABLE IF NOT EXISTS UnidadesDeMedida (
    UnidadDeMedidaID VARCHAR(20) NOT NULL,
    Descripcion      VARCHAR(100),
    SetupID          VARCHAR(10),
    PRIMARY KEY (UnidadDeMedidaID)
);

CREATE TABLE IF NOT EXISTS CategoriasDeArticulos (
    CategoriaID   VARCHAR(20) NOT NULL,
    Descripcion   VARCHAR(100),
    PctjeUtilidad DECIMAL(10,4),
    SetupID       VARCHAR(10),
    PRIMARY KEY (CategoriaID)
);

CREATE TABLE IF NOT EXISTS Almacenes (
    AlmacenID VARCHAR(20) NOT NULL,
    Nombre    VARCHAR(100),
    Status    VARCHAR(20),
    SetupID   VARCHAR(10),
    PRIMARY KEY (AlmacenID)
);

CREATE TABLE IF NOT EXISTS Localizaciones (
    AlmacenID      VARCHAR(20) NOT NULL,
    LocalizacionID VARCHAR(20) NOT NULL,
    Descripcion    VARCHAR(100),
    PRIMARY KEY (AlmacenID, LocalizacionID)
);

CREATE TABLE IF NOT EXISTS Articulos (
    ArticuloID          VARCHAR(30) NOT NULL,
    Descripcion         VARCHAR(150),
    CategoriaID         VARCHAR(20),
    UnidadDeMedidaID    VARCHAR(20),
    AlmacenDefault      VARCHAR(20),
    LocalizacionDefault VARCHAR(20),
    CodigoDeBarras      VARCHAR(50),
    CodigoDeFabrica     VARCHAR(50),
    Costo               DECIMAL(15,2),
    AplicarPctjeUtil    VARCHAR(5),
    PctjeDeUtilidad     DECIMAL(10,4),
    Precio              DECIMAL(15,2),
    Minimo              DECIMAL(15,2),
    Maximo              DECIMAL(15,2),
    Status              VARCHAR(20),
    SetupID             VARCHAR(10),
    PRIMARY KEY (ArticuloID)
);

CREATE TABLE IF NOT EXISTS ArticulosImg (
    ArticuloID      VARCHAR(30) NOT NULL,
    ImagenID        INT NOT NULL,
    NombreDeArchivo VARCHAR(150),
    Ruta            VARCHAR(255),
    Descripcion     VARCHAR(150),
    PRIMARY KEY (ArticuloID, ImagenID)
);

CREATE TABLE IF NOT EXISTS ExistenciasDeInventarios (
    ArticuloID     VARCHAR(30) NOT NULL,
    AlmacenID      VARCHAR(20) NOT NULL,
    LocalizacionID VARCHAR(20) NOT NULL,
    Existencia     DECIMAL(15,2),
    PRIMARY KEY (ArticuloID, AlmacenID, LocalizacionID)
);

-- ---------------------------------------------------------------------------------------------
-- Service orders and their templates
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS OrdenesDeServicioHdr (
    OrdenDeServicioID  VARCHAR(20) NOT NULL,
    FechaDeIngreso     DATE,
    FechaDeCierre      DATE,
    FechaDeEntrega     DATE,
    Status             VARCHAR(20),
    ClienteID          VARCHAR(20),
    Placas             VARCHAR(20),
    MarcaID            VARCHAR(20),
    ModeloID           VARCHAR(20),
    Ano                VARCHAR(4),
    Color              VARCHAR(30),
    PlantillaOSID      VARCHAR(20),
    NombrePlantillaOS  VARCHAR(100),
    DescripDeServicio  TEXT,
    SeguimientoCte     INT,
    SigServicioEn      VARCHAR(20),
    TipoDeSecuenciaSeg VARCHAR(20),
    FechaProxServicio  DATE,
    Gasolina           INT,
    Kilometraje        INT,
    Observaciones      TEXT,
    TotalRefacciones   DECIMAL(15,2),
    TotalOtrosGastos   DECIMAL(15,2),
    TotalManoDeObra    DECIMAL(15,2),
    SubTotal           DECIMAL(15,2),
    PctjeDescuento     DECIMAL(10,4),
    ImporteDeDscto     DECIMAL(15,2),
    SubTotalConDcto    DECIMAL(15,2),
    PctjeDeImpuesto    DECIMAL(10,4),
    Impuestos          DECIMAL(15,2),
    TotalOrdDeServicio DECIMAL(15,2),
    TotalPagos         DECIMAL(15,2),
    Saldo              DECIMAL(15,2),
    FacturaID          VARCHAR(20),
    VIN                VARCHAR(30),
    VehiculoID         VARCHAR(20),
    SetupID            VARCHAR(10),
    PRIMARY KEY (OrdenDeServicioID)
);

CREATE TABLE IF NOT EXISTS OrdenesDeServicioDet (
    RecursoID         INT NOT NULL AUTO_INCREMENT,
    OrdenDeServicioID VARCHAR(20),
    TipoDeRecurso     VARCHAR(20),
    CveDeRecurso      VARCHAR(30),
    NombreRecurso     VARCHAR(150),
    UnidadDeMedidaID  VARCHAR(20),
    AlmacenID         VARCHAR(20),
    LocalizacionID    VARCHAR(20),
    CantidadRequerida DECIMAL(15,2),
    CantidadUtilizada DECIMAL(15,2),
    CostoUnitario     DECIMAL(15,2),
    PrecioUnitario    DECIMAL(15,2),
    Importe           DECIMAL(15,2),
    PRIMARY KEY (RecursoID)
);

CREATE TABLE IF NOT EXISTS OrdenesDeServicioPla (
    RecursoID         INT NOT NULL AUTO_INCREMENT,
    OrdenDeServicioID VARCHAR(20),
    TipoDeRecurso     VARCHAR(20),
    CveDeRecurso      VARCHAR(30),
    NombreRecurso     VARCHAR(150),
    UnidadDeMedidaID  VARCHAR(20),
    CantidadRequerida DECIMAL(15,2),
    PRIMARY KEY (RecursoID)
);

CREATE TABLE IF NOT EXISTS OrdenesDeServicioMec (
    OrdenDeServicioID VARCHAR(20) NOT NULL,
    MecanicosID       VARCHAR(20) NOT NULL,
    Nombre            VARCHAR(100),
    PRIMARY KEY (OrdenDeServicioID, MecanicosID)
);

CREATE TABLE IF NOT EXISTS OrdenesDeServicioImg (
    OrdenDeServicioID VARCHAR(20) NOT NULL,
    ImagenID          INT NOT NULL,
    NombreDeArchivo   VARCHAR(150),
    Ruta              VARCHAR(255),
    Descripcion       VARCHAR(150),
    PRIMARY KEY (OrdenDeServicioID, ImagenID)
);

CREATE TABLE IF NOT EXISTS PlantillasOSHdr (
    PlantillaID    VARCHAR(20) NOT NULL,
    Nombre         VARCHAR(100),
    MarcaID        VARCHAR(20),
    ModeloID       VARCHAR(20),
    Ano            VARCHAR(4),
    Descripcion    TEXT,
    SeguimientoCte INT,
    SigServicioEn  VARCHAR(20),
    SecuenciaID    VARCHAR(20),
    SetupID        VARCHAR(10),
    PRIMARY KEY (PlantillaID)
);

CREATE TABLE IF NOT EXISTS PlantillasOSDet (
    RecursoID         INT NOT NULL AUTO_INCREMENT,
    PlantillaID       VARCHAR(20),
    TipoDeRecurso     VARCHAR(20),
    CveRecurso        VARCHAR(30),
    NombreRecurso     VARCHAR(150),
    UnidadDeMedidaID  VARCHAR(20),
    CantidadRequerida DECIMAL(15,2),
    SetupID           VARCHAR(10),
    PRIMARY KEY (RecursoID)
);

-- ---------------------------------------------------------------------------------------------
-- Inventory transactions (entries EN, exits SA, transfers TR)
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS TransInventarioHdr (
    LoteID        VARCHAR(20) NOT NULL,
    TipoDeLote    VARCHAR(2),
    Fecha         DATE,
    Status        VARCHAR(20),
    Manejo        VARCHAR(30),
    DeAlmacen     VARCHAR(20),
    AAlmacen      VARCHAR(20),
    TotalCantidad DECIMAL(15,2),
    TotalImporte  DECIMAL(15,2),
    FechaCreacion DATE,
    SetupID       VARCHAR(10),
    Observaciones TEXT,
    PRIMARY KEY (LoteID)
);

CREATE TABLE IF NOT EXISTS TransInventarioDet (
    LoteID            VARCHAR(20),
    Referencia        VARCHAR(50),
    ArticuloID        VARCHAR(30),
    Descripcion       VARCHAR(150),
    AlmacenID         VARCHAR(20),
    AAlmacenID        VARCHAR(20),
    LocalizacionID    VARCHAR(20),
    ALocalizacionID   VARCHAR(20),
    Cantidad          DECIMAL(15,2),
    UnidadDeMedidaID  VARCHAR(20),
    FechaTrans        DATE,
    CostoUnitario     DECIMAL(15,2),
    Importe           DECIMAL(15,2),
    Observaciones     TEXT,
    StatusPartida     VARCHAR(20),
    FechaCreacion     DATE,
    TipoDeTransaccion VARCHAR(20),
    SetupID           VARCHAR(10)
);

-- ---------------------------------------------------------------------------------------------
-- Receivables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS DatosEnFacturaHdr (
    NoFactura        VARCHAR(20) NOT NULL,
    Serie            VARCHAR(10),
    VienedeOS        VARCHAR(20),
    ClienteID        VARCHAR(20),
    FechaFactura     DATE,
    FechaVencimiento DATE,
    Referencia       VARCHAR(50),
    Comentarios      TEXT,
    DiasCredito      INT,
    SubTotal         DECIMAL(15,2),
    Impuesto         DECIMAL(15,2),
    PctjeImpuesto    DECIMAL(10,4),
    DesctoPctje      DECIMAL(10,4),
    DesctoImporte    DECIMAL(15,2),
    SubTotalConDesc  DECIMAL(15,2),
    Total            DECIMAL(15,2),
    TotalPagos       DECIMAL(15,2),
    Saldo            DECIMAL(15,2),
    LoteSalida       VARCHAR(20),
    Status           VARCHAR(20),
    PRIMARY KEY (NoFactura)
);

CREATE TABLE IF NOT EXISTS DatosEnFacturaDet (
    LineaID        INT NOT NULL AUTO_INCREMENT,
    NoFactura      VARCHAR(20),
    ArticuloID     VARCHAR(30),
    Descripcion    VARCHAR(150),
    AlmacenID      VARCHAR(20),
    LocalizacionID VARCHAR(20),
    Cantidad       DECIMAL(15,2),
    UnidadMedidaID VARCHAR(20),
    CostoUnitario  DECIMAL(15,2),
    PrecioUnitario DECIMAL(15,2),
    Importe        DECIMAL(15,2),
    SetupID        VARCHAR(10),
    PRIMARY KEY (LineaID)
);

CREATE TABLE IF NOT EXISTS AnticiposDeCtes (
    AnticipoID      VARCHAR(20) NOT NULL,
    FechaDeRegistro DATE,
    ClienteID       VARCHAR(20),
    FormaDePago     VARCHAR(30),
    Referencia      VARCHAR(50),
    Importe         DECIMAL(15,2),
    Saldo           DECIMAL(15,2),
    Status          VARCHAR(20),
    SetupID         VARCHAR(10),
    PRIMARY KEY (AnticipoID)
);

CREATE TABLE IF NOT EXISTS AplicPagosHdr (
    AplDePagoID   VARCHAR(20) NOT NULL,
    FechaDeAplic  DATE,
    ClienteID     VARCHAR(20),
    TipoDeAplic   VARCHAR(20),
    AnticipoID    VARCHAR(20),
    FechaAnticipo DATE,
    ImpAnticipo   DECIMAL(15,2),
    SaldoAnticipo DECIMAL(15,2),
    FormaDePago   VARCHAR(30),
    Referencia    VARCHAR(50),
    ImpPorAplicar DECIMAL(15,2),
    TotalAplicado DECIMAL(15,2),
    Status        VARCHAR(20),
    SetupID       VARCHAR(10),
    PRIMARY KEY (AplDePagoID)
);

CREATE TABLE IF NOT EXISTS AplicPagosDet (
    AplDePagoID      VARCHAR(20),
    NoFactura        VARCHAR(20),
    FechaFactura     DATE,
    Referencia       VARCHAR(50),
    ImporteDeFactura DECIMAL(15,2),
    SaldoDeFactura   DECIMAL(15,2),
    ImporteAPagar    DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS OtrosIngresos (
    OtroIngresoID VARCHAR(20) NOT NULL,
    Fecha         DATE,
    Status        VARCHAR(20),
    ClienteID     VARCHAR(20),
    Concepto      VARCHAR(150),
    FormaDePago   VARCHAR(30),
    Referencia    VARCHAR(50),
    Observaciones TEXT,
    Importe       DECIMAL(15,2),
    SetupID       VARCHAR(10),
    PRIMARY KEY (OtroIngresoID)
);

-- ---------------------------------------------------------------------------------------------
-- Payables
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS PasivosHdr (
    NoPasivo         VARCHAR(20) NOT NULL,
    Serie            VARCHAR(10),
    VienedePOS       VARCHAR(20),
    ProveedorID      VARCHAR(20),
    FechaPasivo      DATE,
    FechaVencimiento DATE,
    Referencia       VARCHAR(50),
    Comentarios      TEXT,
    DiasCredito      INT,
    SubTotal         DECIMAL(15,2),
    Impuesto         DECIMAL(15,2),
    PctjeImpuesto    DECIMAL(10,4),
    DesctoPctje      DECIMAL(10,4),
    DesctoImporte    DECIMAL(15,2),
    SubTotalConDesc  DECIMAL(15,2),
    Total            DECIMAL(15,2),
    TotalPagos       DECIMAL(15,2),
    Saldo            DECIMAL(15,2),
    LoteRecep        VARCHAR(20),
    Status           VARCHAR(20),
    PRIMARY KEY (NoPasivo)
);

CREATE TABLE IF NOT EXISTS PasivosDet (
    NoPasivo       VARCHAR(20),
    IDTransaccion  INT,
    ArticuloID     VARCHAR(30),
    Descripcion    VARCHAR(150),
    AlmacenID      VARCHAR(20),
    LocalizacionID VARCHAR(20),
    Cantidad       DECIMAL(15,2),
    UnidadMedidaID VARCHAR(20),
    PrecioUnitario DECIMAL(15,2),
    Importe        DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS AnticiposDeProv (
    AnticipoID      VARCHAR(20) NOT NULL,
    FechaDeRegistro DATE,
    ProveedorID     VARCHAR(20),
    FormaDePago     VARCHAR(30),
    Referencia      VARCHAR(50),
    Importe         DECIMAL(15,2),
    Saldo           DECIMAL(15,2),
    Status          VARCHAR(20),
    SetupID         VARCHAR(10),
    PRIMARY KEY (AnticipoID)
);

CREATE TABLE IF NOT EXISTS AplicPagosProvHdr (
    AplDePagoID   VARCHAR(20) NOT NULL,
    FechaDeAplic  DATE,
    ProveedorID   VARCHAR(20),
    TipoDeAplic   VARCHAR(20),
    AnticipoID    VARCHAR(20),
    FechaAnticipo DATE,
    ImpAnticipo   DECIMAL(15,2),
    SaldoAnticipo DECIMAL(15,2),
    FormaDePago   VARCHAR(30),
    Referencia    VARCHAR(50),
    ImpPorAplicar DECIMAL(15,2),
    TotalAplicado DECIMAL(15,2),
    Status        VARCHAR(20),
    SetupID       VARCHAR(10),
    PRIMARY KEY (AplDePagoID)
);

CREATE TABLE IF NOT EXISTS AplicPagosProvDet (
    AplDePagoID      VARCHAR(20),
    NoPasivo         VARCHAR(20),
    FechaPasivo      DATE,
    Referencia       VARCHAR(50),
    ImporteDeFactura DECIMAL(15,2),
    SaldoDeFactura   DECIMAL(15,2),
    ImporteAPagar    DECIMAL(15,2)
);

CREATE TABLE IF NOT EXISTS OtrosEgresos (
    OtroEgresoID  VARCHAR(20) NOT NULL,
    Fecha         DATE,
    Status        VARCHAR(20),
    ProveedorID   VARCHAR(20),
    Concepto      VARCHAR(150),
    FormaDePago   VARCHAR(30),
    Referencia    VARCHAR(50),
    Observaciones TEXT,
    Importe       DECIMAL(15,2),
    SetupID       VARCHAR(10),
    PRIMARY KEY (OtroEgresoID)
);

-- ---------------------------------------------------------------------------------------------
-- Customer follow-up by e-mail
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS PeriodosDeSeguimiento (
    PeriodoID        VARCHAR(20) NOT NULL,
    Descripcion      VARCHAR(100),
    NumDiasEnPeriodo INT,
    PRIMARY KEY (PeriodoID)
);

CREATE TABLE IF NOT EXISTS SecuenciaSegClientesHdr (
    SecuenciaID   VARCHAR(20) NOT NULL,
    Descripcion   VARCHAR(100),
    TipoSecuencia VARCHAR(2),
    Status        VARCHAR(20),
    SetupID       VARCHAR(10),
    PRIMARY KEY (SecuenciaID)
);

CREATE TABLE IF NOT EXISTS SecuenciaSegClientesDet (
    CorreoID           VARCHAR(20) NOT NULL,
    SecuenciaID        VARCHAR(20),
    TituloCorreo       VARCHAR(100),
    EnvDiasDespFecCie  INT,
    EnvDiasAntesFecRef INT,
    AsuntoDeCorreo     VARCHAR(255),
    CuerpoCorreo       TEXT,
    SetupID            VARCHAR(10),
    PRIMARY KEY (CorreoID)
);

CREATE TABLE IF NOT EXISTS CorreosPorEnviar (
    LineID                  INT NOT NULL AUTO_INCREMENT,
    LoteOrigen              VARCHAR(20),
    ClienteID               VARCHAR(20),
    SecuenciaID             VARCHAR(20),
    CorreoID                VARCHAR(20),
    TipoDeCorreo            VARCHAR(50),
    EnviarNDias             INT,
    DescripcionDeReferencia VARCHAR(100),
    FechaDeReferencia       DATE,
    FechaEnvio              DATE,
    StatusEnvio             VARCHAR(2),
    CuentaDeCorreo          VARCHAR(100),
    AsuntoCorreo            VARCHAR(255),
    CuerpoCorreo            TEXT,
    PRIMARY KEY (LineID)
);

CREATE TABLE IF NOT EXISTS ProgEnvCorreoACtesHdr (
    LoteDeEnvioID     VARCHAR(20) NOT NULL,
    Status            VARCHAR(20),
    FechaCreacion     DATE,
    SecuenciaID       VARCHAR(20),
    OpFechaEspecifica INT,
    FechaEspecifica   DATE,
    OpCumpleanosDeCte INT,
    SetupID           VARCHAR(10),
    PRIMARY KEY (LoteDeEnvioID)
);

CREATE TABLE IF NOT EXISTS ProgEnvCorreoACtesDet (
    LoteDeEnvioID VARCHAR(20) NOT NULL,
    ClienteID     VARCHAR(20) NOT NULL,
    Nombre        VARCHAR(100),
    SetupID       VARCHAR(10),
    PRIMARY KEY (LoteDeEnvioID, ClienteID)
);

-- ---------------------------------------------------------------------------------------------
-- Saved report filters (frmReporteador reads PlantillasRepDet by column position)
-- ---------------------------------------------------------------------------------------------

CREATE TABLE IF NOT EXISTS PlantillasRepHdr (
    ReporteID       VARCHAR(10) NOT NULL,
    PlantillaID     VARCHAR(20) NOT NULL,
    NombrePlantilla VARCHAR(100),
    PRIMARY KEY (ReporteID, PlantillaID)
);

CREATE TABLE IF NOT EXISTS PlantillasRepDet (
    ReporteID         VARCHAR(10),
    PlantillaID       VARCHAR(20),
    FiltroID          VARCHAR(36),
    Criterio_Campo    VARCHAR(100),
    Criterio_Operador VARCHAR(20),
    Criterio_Valor    VARCHAR(255),
    TipoDeDato        VARCHAR(50)
);

-- ---------------------------------------------------------------------------------------------
-- Views the screens and modules query
-- ---------------------------------------------------------------------------------------------

CREATE VIEW vwInfoDeOrdenDeServicioYCliente AS
SELECT O.OrdenDeServicioID, O.FechaDeIngreso, O.FechaDeCierre, O.FechaDeEntrega, O.Status,
       O.ClienteID, O.VehiculoID, O.Placas, O.MarcaID, MA.Marca, O.ModeloID, MO.Modelo, O.Ano,
       O.Color, O.VIN, O.PlantillaOSID, O.NombrePlantillaOS, O.DescripDeServicio,
       O.SeguimientoCte, O.SigServicioEn, O.TipoDeSecuenciaSeg, O.FechaProxServicio, O.Gasolina,
       O.Kilometraje, O.Observaciones, O.TotalRefacciones, O.TotalOtrosGastos, O.TotalManoDeObra,
       O.SubTotal, O.PctjeDescuento, O.ImporteDeDscto, O.SubTotalConDcto, O.PctjeDeImpuesto,
       O.Impuestos, O.TotalOrdDeServicio, O.TotalPagos, O.Saldo, O.FacturaID,
       C.Nombre, C.Email, C.RegContribuyente, C.Contacto, C.Direccion1, C.Direccion2, C.Ciudad,
       C.Estado, C.CodigoPostal, C.Pais, C.Telefono1, C.Telefono2, C.DiasDeCredito,
       C.LimiteDeCredito, C.CreditoDisponible
  FROM OrdenesDeServicioHdr O
       LEFT JOIN Clientes C ON O.ClienteID = C.ClienteID
       LEFT JOIN Marcas MA ON O.MarcaID = MA.MarcaID
       LEFT JOIN Modelos MO ON O.MarcaID = MO.MarcaID AND O.ModeloID = MO.ModeloID;

CREATE VIEW vwPlantillasOS AS
SELECT P.PlantillaID, P.Nombre, MA.Marca, MO.Modelo, P.Ano
  FROM PlantillasOSHdr P
       LEFT JOIN Marcas MA ON P.MarcaID = MA.MarcaID
       LEFT JOIN Modelos MO ON P.MarcaID = MO.MarcaID AND P.ModeloID = MO.ModeloID;

CREATE VIEW vwCorreosProgamados AS
SELECT E.LineID, E.FechaEnvio,
       CASE WHEN E.StatusEnvio = 'PE' THEN 'Pendiente' ELSE 'Enviado' END AS StatusDeEnvio,
       E.ClienteID, C.Nombre, E.TipoDeCorreo, E.EnviarNDias, E.DescripcionDeReferencia,
       E.LoteOrigen, S.Descripcion AS DescripcionDeSecuencia, D.TituloCorreo, E.CuentaDeCorreo,
       E.AsuntoCorreo, E.CuerpoCorreo
  FROM CorreosPorEnviar E
       LEFT JOIN Clientes C ON E.ClienteID = C.ClienteID
       LEFT JOIN SecuenciaSegClientesHdr S ON E.SecuenciaID = S.SecuenciaID
       LEFT JOIN SecuenciaSegClientesDet D ON E.CorreoID = D.CorreoID;

CREATE VIEW vwTansaccionesInv AS
SELECT H.LoteID, H.TipoDeLote, H.Fecha, H.Status, H.Manejo, H.DeAlmacen, H.AAlmacen,
       D.Referencia, D.ArticuloID, D.Descripcion, D.AlmacenID, D.AAlmacenID, D.LocalizacionID,
       D.ALocalizacionID, D.Cantidad, D.UnidadDeMedidaID, D.FechaTrans, D.CostoUnitario,
       D.Importe, D.StatusPartida, D.TipoDeTransaccion
  FROM TransInventarioHdr H
       INNER JOIN TransInventarioDet D ON H.LoteID = D.LoteID;

-- ---------------------------------------------------------------------------------------------
-- Procedures and functions called at start and login
-- ---------------------------------------------------------------------------------------------

DELIMITER $$

-- Trial (ModLicenciamiento.generarPeriodoPrueba): stores the encrypted trial key and the
-- encrypted first-use date. Only a database without a licence row gets one; otherwise no row
-- is affected and the caller reports failure.
CREATE PROCEDURE GenerarPeriodoPrueba(IN pKey TEXT, IN pDate VARCHAR(255))
BEGIN
    INSERT INTO Licencia (SetupID, LlaveDeActivacion, Hash)
    SELECT 'CSM', pKey, pDate FROM DUAL
     WHERE NOT EXISTS (SELECT 1 FROM Licencia WHERE SetupID = 'CSM');
END$$

-- Activation (ModLicenciamiento.guardarLicenciaValida): stores the checked key and the
-- encrypted date of use.
CREATE PROCEDURE GuardarLlaveActivacionValida(IN pSerialKey TEXT, IN pFechaUso VARCHAR(255))
BEGIN
    INSERT INTO Licencia (SetupID, LlaveDeActivacion, Hash)
    VALUES ('CSM', pSerialKey, pFechaUso)
    ON DUPLICATE KEY UPDATE LlaveDeActivacion = pSerialKey, Hash = pFechaUso;
END$$

-- Login (modUsuarios.IngresaRegistroUsuarioConcurrenteValido): 'TRUE' registers the session;
-- 'FALSE' when the user already has one or the licence's user count is reached.
CREATE FUNCTION IngresarRegistroUsuarioConcurrente(pUsuarioID VARCHAR(20), pUsuariosPermitidos INT)
RETURNS VARCHAR(5)
BEGIN
    IF EXISTS (SELECT 1 FROM UsuariosConcurrentes WHERE UsuarioID = pUsuarioID) THEN
        RETURN 'FALSE';
    END IF;
    IF (SELECT COUNT(*) FROM UsuariosConcurrentes) >= pUsuariosPermitidos THEN
        RETURN 'FALSE';
    END IF;
    INSERT INTO UsuariosConcurrentes (UsuarioID, UltimoRegistro) VALUES (pUsuarioID, NOW());
    RETURN 'TRUE';
END$$

-- Main window timer, every 5 minutes: keeps this session's entry current (and writes it again
-- if it was removed while the window stayed open).
CREATE PROCEDURE ActualizarRegistroUsuarioConcurrente(IN pUsuarioID VARCHAR(20))
BEGIN
    INSERT INTO UsuariosConcurrentes (UsuarioID, UltimoRegistro) VALUES (pUsuarioID, NOW())
    ON DUPLICATE KEY UPDATE UltimoRegistro = NOW();
END$$

-- Before login and on each timer tick: frees the entries of sessions that missed two refreshes.
CREATE PROCEDURE spVerificarUsuarioConcurrente()
BEGIN
    DELETE FROM UsuariosConcurrentes WHERE UltimoRegistro < NOW() - INTERVAL 10 MINUTE;
END$$

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- Next keys and catalogue procedures
-- ---------------------------------------------------------------------------------------------
-- Each Sig... function gives the next free key of its table ("Select f() as Dato"): a prefix
-- and a six-digit number, one past the highest key of that form (other keys, like the seeded
-- 'NINGUNA', are passed over). Marcas and Modelos have no prefix (their seed is '000000');
-- an article's prefix is its category. All fit the screens' ten-character ID boxes.

DELIMITER $$

-- The number of a key written as pPrefijo and six digits; NULL for any other key.
CREATE FUNCTION NumeroDeClave(pClave VARCHAR(30), pPrefijo VARCHAR(20))
RETURNS INT
DETERMINISTIC
BEGIN
    IF CHAR_LENGTH(pClave) = CHAR_LENGTH(pPrefijo) + 6
       AND LEFT(pClave, CHAR_LENGTH(pPrefijo)) = pPrefijo
       AND SUBSTRING(pClave, CHAR_LENGTH(pPrefijo) + 1) REGEXP '^[0-9]{6}$' THEN
        RETURN CAST(SUBSTRING(pClave, CHAR_LENGTH(pPrefijo) + 1) AS UNSIGNED);
    END IF;
    RETURN NULL;
END$$

-- The key after pUltimo (NULL: none yet). NULL once six digits run out.
CREATE FUNCTION SigClave(pPrefijo VARCHAR(20), pUltimo INT)
RETURNS VARCHAR(30)
DETERMINISTIC
BEGIN
    IF IFNULL(pUltimo, 0) >= 999999 THEN
        RETURN NULL;
    END IF;
    RETURN CONCAT(pPrefijo, LPAD(IFNULL(pUltimo, 0) + 1, 6, '0'));
END$$

CREATE FUNCTION SigNumDeCliente() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('C', (SELECT MAX(NumeroDeClave(ClienteID, 'C')) FROM Clientes))$$

CREATE FUNCTION SigNumDeProveedor() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('P', (SELECT MAX(NumeroDeClave(ProveedorID, 'P')) FROM Proveedores))$$

CREATE FUNCTION SigNumDeVehiculo() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('V', (SELECT MAX(NumeroDeClave(VehiculoID, 'V')) FROM Vehiculos))$$

-- modMecanicos and modAlmacen fall back to 'M000001' and 'A000001'.
CREATE FUNCTION SigNumDeMecanico() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('M', (SELECT MAX(NumeroDeClave(MecanicosID, 'M')) FROM Mecanicos))$$

CREATE FUNCTION SigNumDeAlmacen() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('A', (SELECT MAX(NumeroDeClave(AlmacenID, 'A')) FROM Almacenes))$$

CREATE FUNCTION SigIDDeMarca() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('', (SELECT MAX(NumeroDeClave(MarcaID, '')) FROM Marcas))$$

-- One series for the models of every brand (the key is MarcaID and ModeloID).
CREATE FUNCTION SigIDDeModelo() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('', (SELECT MAX(NumeroDeClave(ModeloID, '')) FROM Modelos))$$

-- A new article's key: its category (up to four characters) and the category's next number.
CREATE FUNCTION SigNumDeArticulo(pCategoriaID VARCHAR(20)) RETURNS VARCHAR(30) READS SQL DATA
RETURN SigClave(pCategoriaID, (SELECT MAX(NumeroDeClave(ArticuloID, pCategoriaID)) FROM Articulos))$$

-- 'OS' starts every order key: the follow-up e-mail tells an order's mail by it.
CREATE FUNCTION SigNumDeOrdenDeServicio() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('OS', (SELECT MAX(NumeroDeClave(OrdenDeServicioID, 'OS')) FROM OrdenesDeServicioHdr))$$

CREATE FUNCTION SigNumDePlantillaOS() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('PL', (SELECT MAX(NumeroDeClave(PlantillaID, 'PL')) FROM PlantillasOSHdr))$$

-- One series for entries, exits and transfers.
CREATE FUNCTION SigNumDeLoteDeInv() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('LI', (SELECT MAX(NumeroDeClave(LoteID, 'LI')) FROM TransInventarioHdr))$$

CREATE FUNCTION SigIDDeFactura() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('FA', (SELECT MAX(NumeroDeClave(NoFactura, 'FA')) FROM DatosEnFacturaHdr))$$

CREATE FUNCTION SigIDDeAnticipo() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('AC', (SELECT MAX(NumeroDeClave(AnticipoID, 'AC')) FROM AnticiposDeCtes))$$

CREATE FUNCTION SigIDDePago() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('PC', (SELECT MAX(NumeroDeClave(AplDePagoID, 'PC')) FROM AplicPagosHdr))$$

CREATE FUNCTION SigIDDeOtrosIngresos() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('OI', (SELECT MAX(NumeroDeClave(OtroIngresoID, 'OI')) FROM OtrosIngresos))$$

CREATE FUNCTION SigIDDePasivo() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('PS', (SELECT MAX(NumeroDeClave(NoPasivo, 'PS')) FROM PasivosHdr))$$

CREATE FUNCTION SigIDDeAntiProveedor() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('AP', (SELECT MAX(NumeroDeClave(AnticipoID, 'AP')) FROM AnticiposDeProv))$$

CREATE FUNCTION SigIDDePagoProveedor() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('PP', (SELECT MAX(NumeroDeClave(AplDePagoID, 'PP')) FROM AplicPagosProvHdr))$$

CREATE FUNCTION SigIDDeOtrosEgresos() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('OE', (SELECT MAX(NumeroDeClave(OtroEgresoID, 'OE')) FROM OtrosEgresos))$$

CREATE FUNCTION SigIDDeSecuenciaDeSeg() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('SS', (SELECT MAX(NumeroDeClave(SecuenciaID, 'SS')) FROM SecuenciaSegClientesHdr))$$

CREATE FUNCTION SigIDDeCorreo() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('CE', (SELECT MAX(NumeroDeClave(CorreoID, 'CE')) FROM SecuenciaSegClientesDet))$$

-- 'PRG' starts every lot key: the follow-up e-mail tells a lot's mail by it.
CREATE FUNCTION SigNumDeProgEnvCorreoACtes() RETURNS VARCHAR(20) READS SQL DATA
RETURN SigClave('PRG', (SELECT MAX(NumeroDeClave(LoteDeEnvioID, 'PRG')) FROM ProgEnvCorreoACtesHdr))$$

-- Image numbers: the callers add one to this and name the copied file <key>_<number>.<ext>,
-- so these give the highest number in use (0 when there is none).
CREATE FUNCTION SigNumDeImagenParaArt(pArticuloID VARCHAR(30)) RETURNS INT READS SQL DATA
RETURN (SELECT IFNULL(MAX(ImagenID), 0) FROM ArticulosImg WHERE ArticuloID = pArticuloID)$$

CREATE FUNCTION SigNumDeImagenParaOS(pOrdenDeServicioID VARCHAR(20)) RETURNS INT READS SQL DATA
RETURN (SELECT IFNULL(MAX(ImagenID), 0) FROM OrdenesDeServicioImg WHERE OrdenDeServicioID = pOrdenDeServicioID)$$

-- frmArticulos: pNombreDeArchivo is the copied file's name (<article>_<n>.<ext>), which the image
-- grid and viewer read back; the image takes the article's next number.
CREATE PROCEDURE spAgregarImagenAArticulo(IN pArticuloID VARCHAR(30), IN pNombreDeArchivo VARCHAR(150),
                                          IN pRuta VARCHAR(255), IN pDescripcion VARCHAR(150))
BEGIN
    INSERT INTO ArticulosImg (ArticuloID, ImagenID, NombreDeArchivo, Ruta, Descripcion)
    SELECT pArticuloID, IFNULL(MAX(ImagenID), 0) + 1, pNombreDeArchivo, pRuta, pDescripcion
      FROM ArticulosImg WHERE ArticuloID = pArticuloID;
END$$

-- frmAlmacenes, once per row of the locations grid: adds the location or renames it.
CREATE PROCEDURE spInsertaLoc(IN pLocalizacionID VARCHAR(20), IN pDescripcion VARCHAR(100),
                              IN pAlmacenID VARCHAR(20))
BEGIN
    INSERT INTO Localizaciones (AlmacenID, LocalizacionID, Descripcion)
    VALUES (pAlmacenID, pLocalizacionID, pDescripcion)
    ON DUPLICATE KEY UPDATE Descripcion = pDescripcion;
END$$

-- Look-up lists (frmListaDePV returns the first two columns; the callers size five).
CREATE PROCEDURE TodosLosVehiculosXVehiculoID()
BEGIN
    SELECT V.VehiculoID, IFNULL(V.Placas, '') AS Placas, MA.Marca, MO.Modelo, V.Ano, V.Color, V.VIN
      FROM Vehiculos V
           LEFT JOIN Marcas MA ON V.MarcaID = MA.MarcaID
           LEFT JOIN Modelos MO ON V.MarcaID = MO.MarcaID AND V.ModeloID = MO.ModeloID
     ORDER BY V.VehiculoID;
END$$

CREATE PROCEDURE TodosLosVehiculosXPlacas()
BEGIN
    SELECT IFNULL(V.Placas, '') AS Placas, V.VehiculoID, MA.Marca, MO.Modelo, V.Ano, V.Color, V.VIN
      FROM Vehiculos V
           LEFT JOIN Marcas MA ON V.MarcaID = MA.MarcaID
           LEFT JOIN Modelos MO ON V.MarcaID = MO.MarcaID AND V.ModeloID = MO.ModeloID
     ORDER BY V.Placas;
END$$

-- The clients of the service orders of the vehicle with these plates (by the order's plates or
-- by the vehicle now holding them).
CREATE PROCEDURE spClientesAsociadosAVehiculo(IN pPlacas VARCHAR(20))
BEGIN
    SELECT DISTINCT C.ClienteID, IFNULL(C.Nombre, '') AS Nombre
      FROM OrdenesDeServicioHdr O
           INNER JOIN Clientes C ON O.ClienteID = C.ClienteID
     WHERE O.Placas = pPlacas
        OR O.VehiculoID IN (SELECT VehiculoID FROM Vehiculos WHERE Placas = pPlacas)
     ORDER BY C.ClienteID;
END$$

DELIMITER ;

-- ---------------------------------------------------------------------------------------------
-- Rows a new installation needs
-- ---------------------------------------------------------------------------------------------

INSERT INTO Setup (SetupID, Nombre, Email, RegContribuyente, Contacto, Direccion1, Direccion2,
                   Ciudad, Estado, CodigoPostal, Pais, Telefono1, Telefono2,
                   SMTP_ActivarSeguimiento, SMTP_Email, SMTP_Password, SMTP_TipoDeCuenta,
                   SMTP_Puerto, IMP_Nombre, IMP_Porcentaje, RutaRespaldo)
VALUES ('CSM', '', '', '', '', '', '', '', '', '', '', '', '',
        'False', '', '', '', '', 'IVA', 16, '');

-- Major.Minor of the program (CarServiceManager.vbproj Version), compared at start.
INSERT INTO Version (SetupID, VersionID, Descripcion) VALUES ('CSM', '1.1', 'Version 1.1');

-- Licencia stays empty: the trial or the activation writes its 'CSM' row.

INSERT INTO BaseParaPermisos (ElementoID, Modulo, TipoDeElemento, Nombre) VALUES
    ('101', 'Herramientas', 'Opción', 'Opciones de configuración'),
    ('102', 'Herramientas', 'Catálogo', 'Usuarios'),
    ('103', 'Herramientas', 'Opción', 'Permisos a usuarios'),
    ('201', 'Herramientas', 'Opción', 'Exportar / importar base de datos'),
    ('300', 'Órdenes de Servicio', 'Módulo', 'Módulo de órdenes de servicio'),
    ('301', 'Órdenes de Servicio', 'Transacción', 'Órdenes de servicio'),
    ('302', 'Órdenes de Servicio', 'Catálogo', 'Marcas, modelos y años'),
    ('303', 'Órdenes de Servicio', 'Catálogo', 'Vehículos'),
    ('304', 'Órdenes de Servicio', 'Catálogo', 'Mecánicos'),
    ('305', 'Órdenes de Servicio', 'Catálogo', 'Mano de obra'),
    ('306', 'Órdenes de Servicio', 'Catálogo', 'Plantillas de órdenes de servicio'),
    ('351', 'Órdenes de Servicio', 'Reporte', 'Vehículos'),
    ('352', 'Órdenes de Servicio', 'Reporte', 'Orden de servicio'),
    ('353', 'Órdenes de Servicio', 'Reporte', 'Utilidades por período'),
    ('354', 'Órdenes de Servicio', 'Reporte', 'Clientes'),
    ('400', 'Inventarios', 'Módulo', 'Módulo de inventarios'),
    ('401', 'Inventarios', 'Catálogo', 'Artículos'),
    ('402', 'Inventarios', 'Catálogo', 'Categorías de artículos'),
    ('403', 'Inventarios', 'Catálogo', 'Unidades de medida'),
    ('404', 'Inventarios', 'Catálogo', 'Almacenes y localizaciones'),
    ('405', 'Inventarios', 'Transacción', 'Entradas de inventario'),
    ('406', 'Inventarios', 'Transacción', 'Salidas de inventario'),
    ('407', 'Inventarios', 'Transacción', 'Transferencias de inventario'),
    ('451', 'Inventarios', 'Reporte', 'Artículos'),
    ('452', 'Inventarios', 'Reporte', 'Entradas a inventario'),
    ('453', 'Inventarios', 'Reporte', 'Salidas de inventario'),
    ('454', 'Inventarios', 'Reporte', 'Transferencias de inventario'),
    ('455', 'Inventarios', 'Reporte', 'Existencias de inventario'),
    ('456', 'Inventarios', 'Reporte', 'Consumo de refacciones'),
    ('457', 'Inventarios', 'Reporte', 'Circulación de refacciones'),
    ('458', 'Inventarios', 'Reporte', 'Rentabilidad por refacción'),
    ('500', 'Cuentas por Cobrar', 'Módulo', 'Módulo de cuentas por cobrar'),
    ('501', 'Cuentas por Cobrar', 'Catálogo', 'Clientes'),
    ('502', 'Cuentas por Cobrar', 'Transacción', 'Facturas'),
    ('503', 'Cuentas por Cobrar', 'Transacción', 'Anticipos de clientes'),
    ('504', 'Cuentas por Cobrar', 'Transacción', 'Pagos y anticipos aplicados'),
    ('505', 'Cuentas por Cobrar', 'Transacción', 'Otros ingresos'),
    ('551', 'Cuentas por Cobrar', 'Reporte', 'Antigüedad de saldos de clientes'),
    ('552', 'Cuentas por Cobrar', 'Reporte', 'Rentabilidad por cliente'),
    ('553', 'Cuentas por Cobrar', 'Reporte', 'Estado de cuenta de clientes'),
    ('600', 'Seguimiento de Clientes', 'Módulo', 'Módulo de seguimiento de clientes'),
    ('601', 'Seguimiento de Clientes', 'Catálogo', 'Periodos de seguimiento'),
    ('602', 'Seguimiento de Clientes', 'Transacción', 'Programar envío de correos a clientes'),
    ('603', 'Seguimiento de Clientes', 'Transacción', 'Correos programados para envío'),
    ('604', 'Seguimiento de Clientes', 'Catálogo', 'Secuencias de seguimiento'),
    ('605', 'Seguimiento de Clientes', 'Catálogo', 'Correos de seguimiento'),
    ('700', 'Cuentas por Pagar', 'Módulo', 'Módulo de cuentas por pagar'),
    ('701', 'Cuentas por Pagar', 'Catálogo', 'Proveedores'),
    ('702', 'Cuentas por Pagar', 'Transacción', 'Facturas de proveedores'),
    ('703', 'Cuentas por Pagar', 'Transacción', 'Anticipos a proveedores'),
    ('704', 'Cuentas por Pagar', 'Transacción', 'Pagos y anticipos a proveedores'),
    ('705', 'Cuentas por Pagar', 'Transacción', 'Otros egresos'),
    ('751', 'Cuentas por Pagar', 'Reporte', 'Antigüedad de saldos con proveedores'),
    ('752', 'Cuentas por Pagar', 'Reporte', 'Ingresos vs egresos'),
    ('753', 'Cuentas por Pagar', 'Reporte', 'Estado de cuenta de proveedores');

INSERT INTO Usuarios (UsuarioID, Nombre, Password) VALUES ('ADMIN', 'Administrador', 'admin');

INSERT INTO PermisosAUsuarios (UsuarioID, ElementoID, Modulo, Nombre, TipoDeElemento)
SELECT 'ADMIN', ElementoID, Modulo, Nombre, TipoDeElemento FROM BaseParaPermisos;

-- The "none" entries the order, template and vehicle screens select by default.
INSERT INTO Marcas (MarcaID, Marca, Status) VALUES ('000000', ' Ninguna', 'A');
INSERT INTO Modelos (MarcaID, ModeloID, Modelo, AnoInicial, AnoFinal, Status)
VALUES ('000000', '000000', ' Ninguno', '', '', 'A');
INSERT INTO PeriodosDeSeguimiento (PeriodoID, Descripcion, NumDiasEnPeriodo) VALUES ('NINGUNO', ' Ninguno', 0);
INSERT INTO SecuenciaSegClientesHdr (SecuenciaID, Descripcion, TipoSecuencia, Status, SetupID)
VALUES ('NINGUNA', ' Ninguna', 'NI', 'Activo', 'CSM');

-- Model years offered between a model's AnoInicial and AnoFinal.
INSERT INTO Anos (Ano) VALUES
    ('1950'), ('1951'), ('1952'), ('1953'), ('1954'), ('1955'), ('1956'), ('1957'), ('1958'), ('1959'),
    ('1960'), ('1961'), ('1962'), ('1963'), ('1964'), ('1965'), ('1966'), ('1967'), ('1968'), ('1969'),
    ('1970'), ('1971'), ('1972'), ('1973'), ('1974'), ('1975'), ('1976'), ('1977'), ('1978'), ('1979'),
    ('1980'), ('1981'), ('1982'), ('1983'), ('1984'), ('1985'), ('1986'), ('1987'), ('1988'), ('1989'),
    ('1990'), ('1991'), ('1992'), ('1993'), ('1994'), ('1995'), ('1996'), ('1997'), ('1998'), ('1999'),
    ('2000'), ('2001'), ('2002'), ('2003'), ('2004'), ('2005'), ('2006'), ('2007'), ('2008'), ('2009'),
    ('2010'), ('2011'), ('2012'), ('2013'), ('2014'), ('2015'), ('2016'), ('2017'), ('2018'), ('2019'),
    ('2020'), ('2021'), ('2022'), ('2023'), ('2024'), ('2025'), ('2026'), ('2027'), ('2028'), ('2029'),
    ('2030'), ('2031'), ('2032'), ('2033'), ('2034'), ('2035'), ('2036'), ('2037'), ('2038'), ('2039'),
    ('2040'), ('2041'), ('2042'), ('2043'), ('2044'), ('2045'), ('2046'), ('2047'), ('2048'), ('2049'),
    ('2050');

-- The views of the reports (vwrpt*). Each report class in src/rpt*.vb declares its view's
-- columns as its fields.

SET NAMES utf8mb4;
USE carservicemanager;

-- ---------------------------------------------------------------------------------------------
-- Catalogues
-- ---------------------------------------------------------------------------------------------

CREATE OR REPLACE VIEW vwrptClientes AS
SELECT C.ClienteID, C.Nombre, C.RegContribuyente, C.Contacto, C.Direccion1, C.Direccion2,
       C.Ciudad, C.Estado, C.CodigoPostal, C.Pais, C.Telefono1, C.Telefono2, C.Email, C.Status,
       C.PctjeDescuento, C.DiasDeCredito, C.LimiteDeCredito, C.CreditoDisponible
  FROM Clientes C;

-- Existencia: the article's stock over every warehouse and location.
CREATE OR REPLACE VIEW vwrptArticulos AS
SELECT A.ArticuloID, A.Descripcion, A.CategoriaID, CA.Descripcion AS Categoria,
       A.UnidadDeMedidaID, A.CodigoDeBarras, A.CodigoDeFabrica, A.AlmacenDefault,
       A.LocalizacionDefault, A.Costo, A.PctjeDeUtilidad, A.Precio, A.Minimo, A.Maximo,
       COALESCE((SELECT SUM(E.Existencia) FROM ExistenciasDeInventarios E
                  WHERE E.ArticuloID = A.ArticuloID), 0) AS Existencia,
       A.Status
  FROM Articulos A
       LEFT JOIN CategoriasDeArticulos CA ON A.CategoriaID = CA.CategoriaID;

CREATE OR REPLACE VIEW vwrptVehiculos AS
SELECT V.VehiculoID, V.Placas, V.MarcaID, MA.Marca, V.ModeloID, MO.Modelo, V.Ano, V.Color, V.VIN
  FROM Vehiculos V
       LEFT JOIN Marcas MA ON V.MarcaID = MA.MarcaID
       LEFT JOIN Modelos MO ON V.MarcaID = MO.MarcaID AND V.ModeloID = MO.ModeloID;

-- ---------------------------------------------------------------------------------------------
-- Service order prints: one row per resource line of the order (or one row with empty line
-- fields for an order without lines). The delivery print also receives ordenesdeserviciomec.
-- ---------------------------------------------------------------------------------------------

CREATE OR REPLACE VIEW vwrptordenserviciocli AS
SELECT O.OrdenDeServicioID, O.FechaDeIngreso, O.Status, O.ClienteID, C.Nombre,
       C.RegContribuyente, C.Direccion1, C.Direccion2, C.Ciudad, C.Estado, C.CodigoPostal,
       C.Telefono1, C.Email, O.VehiculoID, O.Placas, MA.Marca, MO.Modelo, O.Ano, O.Color, O.VIN,
       O.Kilometraje, O.Gasolina, O.DescripDeServicio, O.Observaciones,
       D.TipoDeRecurso, D.CveDeRecurso, D.NombreRecurso, D.UnidadDeMedidaID,
       D.CantidadRequerida, D.CantidadUtilizada, D.PrecioUnitario, D.Importe,
       O.SubTotal, O.ImporteDeDscto, O.Impuestos, O.TotalOrdDeServicio
  FROM OrdenesDeServicioHdr O
       LEFT JOIN Clientes C ON O.ClienteID = C.ClienteID
       LEFT JOIN Marcas MA ON O.MarcaID = MA.MarcaID
       LEFT JOIN Modelos MO ON O.MarcaID = MO.MarcaID AND O.ModeloID = MO.ModeloID
       LEFT JOIN OrdenesDeServicioDet D ON O.OrdenDeServicioID = D.OrdenDeServicioID;

CREATE OR REPLACE VIEW vwrptordenserventrega AS
SELECT O.OrdenDeServicioID, O.FechaDeIngreso, O.FechaDeCierre, O.FechaDeEntrega,
       O.FechaProxServicio, O.Status, O.ClienteID, C.Nombre, C.Direccion1, C.Ciudad,
       C.Telefono1, O.Placas, MA.Marca, MO.Modelo, O.Ano, O.Color, O.Kilometraje,
       O.DescripDeServicio, O.Observaciones,
       D.TipoDeRecurso, D.CveDeRecurso, D.NombreRecurso, D.UnidadDeMedidaID,
       D.CantidadUtilizada, D.PrecioUnitario, D.Importe,
       O.TotalRefacciones, O.TotalManoDeObra, O.TotalOtrosGastos, O.SubTotal, O.ImporteDeDscto,
       O.SubTotalConDcto, O.Impuestos, O.TotalOrdDeServicio, O.TotalPagos, O.Saldo
  FROM OrdenesDeServicioHdr O
       LEFT JOIN Clientes C ON O.ClienteID = C.ClienteID
       LEFT JOIN Marcas MA ON O.MarcaID = MA.MarcaID
       LEFT JOIN Modelos MO ON O.MarcaID = MO.MarcaID AND O.ModeloID = MO.ModeloID
       LEFT JOIN OrdenesDeServicioDet D ON O.OrdenDeServicioID = D.OrdenDeServicioID;

-- ---------------------------------------------------------------------------------------------
-- Inventory. The three lot reports fill the same data set table (vwTansaccionesInv), so their
-- views share its columns; each keeps one kind of lot.
-- ---------------------------------------------------------------------------------------------

CREATE OR REPLACE VIEW vwrptentradas AS
SELECT H.LoteID, H.TipoDeLote, H.Fecha, H.Status, H.Manejo, H.DeAlmacen, H.AAlmacen,
       D.Referencia, D.ArticuloID, D.Descripcion, D.AlmacenID, D.AAlmacenID, D.LocalizacionID,
       D.ALocalizacionID, D.Cantidad, D.UnidadDeMedidaID, D.FechaTrans, D.CostoUnitario,
       D.Importe, D.StatusPartida, D.TipoDeTransaccion
  FROM TransInventarioHdr H
       INNER JOIN TransInventarioDet D ON H.LoteID = D.LoteID
 WHERE H.TipoDeLote = 'EN';

CREATE OR REPLACE VIEW vwrptSalidas AS
SELECT H.LoteID, H.TipoDeLote, H.Fecha, H.Status, H.Manejo, H.DeAlmacen, H.AAlmacen,
       D.Referencia, D.ArticuloID, D.Descripcion, D.AlmacenID, D.AAlmacenID, D.LocalizacionID,
       D.ALocalizacionID, D.Cantidad, D.UnidadDeMedidaID, D.FechaTrans, D.CostoUnitario,
       D.Importe, D.StatusPartida, D.TipoDeTransaccion
  FROM TransInventarioHdr H
       INNER JOIN TransInventarioDet D ON H.LoteID = D.LoteID
 WHERE H.TipoDeLote = 'SA';

-- A transfer line is its step-one row (from AlmacenID/LocalizacionID to AAlmacenID/ALocalizacionID),
-- as frmTransferDeInventario shows it; its step-two counterpart is not listed again.
CREATE OR REPLACE VIEW vwrptTransferencias AS
SELECT H.LoteID, H.TipoDeLote, H.Fecha, H.Status, H.Manejo, H.DeAlmacen, H.AAlmacen,
       D.Referencia, D.ArticuloID, D.Descripcion, D.AlmacenID, D.AAlmacenID, D.LocalizacionID,
       D.ALocalizacionID, D.Cantidad, D.UnidadDeMedidaID, D.FechaTrans, D.CostoUnitario,
       D.Importe, D.StatusPartida, D.TipoDeTransaccion
  FROM TransInventarioHdr H
       INNER JOIN TransInventarioDet D ON H.LoteID = D.LoteID
 WHERE H.TipoDeLote = 'TR' AND D.TipoDeTransaccion = 'Transfer_Paso1';

-- Stock by warehouse and location, valued at the article's cost.
CREATE OR REPLACE VIEW vwrptExistenciasInventario AS
SELECT E.AlmacenID, AL.Nombre AS NombreAlmacen, E.LocalizacionID,
       L.Descripcion AS NombreLocalizacion, E.ArticuloID, A.Descripcion, A.CategoriaID,
       A.UnidadDeMedidaID, E.Existencia, A.Costo, E.Existencia * A.Costo AS ValorInventario,
       A.Minimo, A.Maximo
  FROM ExistenciasDeInventarios E
       LEFT JOIN Articulos A ON E.ArticuloID = A.ArticuloID
       LEFT JOIN Almacenes AL ON E.AlmacenID = AL.AlmacenID
       LEFT JOIN Localizaciones L ON E.AlmacenID = L.AlmacenID AND E.LocalizacionID = L.LocalizacionID;

-- Parts taken out of stock: each line of an applied exit lot (service orders, invoices and
-- manual exits), less the parts returned from a service order (its applied entry lots, made by
-- spCrearEntradaDeInventario, with the quantity negative), dated so the period is chosen by
-- filtering on Fecha.
CREATE OR REPLACE VIEW vwrptConsumoRefacxPeriodo AS
SELECT A.CategoriaID, CA.Descripcion AS Categoria, D.ArticuloID, A.Descripcion,
       D.UnidadDeMedidaID, H.Fecha, DATE_FORMAT(H.Fecha, '%Y-%m') AS Periodo, H.LoteID,
       D.Referencia, IF(H.TipoDeLote = 'EN', -D.Cantidad, D.Cantidad) AS Cantidad, D.CostoUnitario,
       IF(H.TipoDeLote = 'EN', -D.Cantidad, D.Cantidad) * D.CostoUnitario AS Importe
  FROM TransInventarioHdr H
       INNER JOIN TransInventarioDet D ON H.LoteID = D.LoteID
       LEFT JOIN Articulos A ON D.ArticuloID = A.ArticuloID
       LEFT JOIN CategoriasDeArticulos CA ON A.CategoriaID = CA.CategoriaID
 WHERE H.Status = 'Aplicado'
   AND (H.TipoDeLote = 'SA' OR (H.TipoDeLote = 'EN' AND H.Observaciones LIKE 'Orden de Servicio %'));

-- Per article: quantities in and out through applied lots, last movement dates and stock.
CREATE OR REPLACE VIEW vwrptCirculacionRefacciones AS
SELECT A.ArticuloID, A.Descripcion, A.CategoriaID, A.UnidadDeMedidaID,
       COALESCE(SUM(CASE WHEN H.TipoDeLote = 'EN' THEN D.Cantidad END), 0) AS Entradas,
       COALESCE(SUM(CASE WHEN H.TipoDeLote = 'SA' THEN D.Cantidad END), 0) AS Salidas,
       MAX(CASE WHEN H.TipoDeLote = 'EN' THEN H.Fecha END) AS UltimaEntrada,
       MAX(CASE WHEN H.TipoDeLote = 'SA' THEN H.Fecha END) AS UltimaSalida,
       COALESCE((SELECT SUM(E.Existencia) FROM ExistenciasDeInventarios E
                  WHERE E.ArticuloID = A.ArticuloID), 0) AS Existencia
  FROM Articulos A
       LEFT JOIN TransInventarioDet D ON A.ArticuloID = D.ArticuloID
       LEFT JOIN TransInventarioHdr H ON D.LoteID = H.LoteID AND H.Status = 'Aplicado'
 GROUP BY A.ArticuloID, A.Descripcion, A.CategoriaID, A.UnidadDeMedidaID;

-- ---------------------------------------------------------------------------------------------
-- Sales and profit. A sale is a closed or invoiced service order, or an invoice made on its own
-- (an invoice of a service order carries the order in VienedeOS and is counted with the order).
-- Sales are before tax and net of the discount; cost is quantity used times unit cost.
-- ---------------------------------------------------------------------------------------------

CREATE OR REPLACE VIEW vwrptUtilidadXPeriodo AS
SELECT O.OrdenDeServicioID, O.FechaDeCierre, DATE_FORMAT(O.FechaDeCierre, '%Y-%m') AS Periodo,
       O.Status, O.ClienteID, C.Nombre, O.Placas, O.TotalRefacciones, O.TotalManoDeObra,
       O.TotalOtrosGastos, O.ImporteDeDscto, O.SubTotalConDcto AS Ventas,
       K.CostoRefacciones, K.CostoManoDeObra, K.CostoOtrosGastos, K.CostoTotal,
       O.SubTotalConDcto - K.CostoTotal AS Utilidad,
       CASE WHEN O.SubTotalConDcto <> 0
            THEN ROUND((O.SubTotalConDcto - K.CostoTotal) * 100 / O.SubTotalConDcto, 2)
            ELSE 0 END AS PctjeUtilidad
  FROM OrdenesDeServicioHdr O
       LEFT JOIN Clientes C ON O.ClienteID = C.ClienteID
       INNER JOIN (SELECT H.OrdenDeServicioID,
                          COALESCE(SUM(CASE WHEN D.TipoDeRecurso = 'Refacción' THEN D.CantidadUtilizada * D.CostoUnitario END), 0) AS CostoRefacciones,
                          COALESCE(SUM(CASE WHEN D.TipoDeRecurso = 'Mano de Obra' THEN D.CantidadUtilizada * D.CostoUnitario END), 0) AS CostoManoDeObra,
                          COALESCE(SUM(CASE WHEN D.TipoDeRecurso = 'Otros Gastos' THEN D.CantidadUtilizada * D.CostoUnitario END), 0) AS CostoOtrosGastos,
                          COALESCE(SUM(D.CantidadUtilizada * D.CostoUnitario), 0) AS CostoTotal
                     FROM OrdenesDeServicioHdr H
                          LEFT JOIN OrdenesDeServicioDet D ON H.OrdenDeServicioID = D.OrdenDeServicioID
                    GROUP BY H.OrdenDeServicioID) K ON O.OrdenDeServicioID = K.OrdenDeServicioID
 WHERE O.Status IN ('Cerrada', 'Facturada');

CREATE OR REPLACE VIEW vwrptRentabilidadPorCliente AS
SELECT V.ClienteID, C.Nombre, CAST(SUM(V.Ordenes) AS SIGNED) AS NumOrdenes,
       CAST(SUM(V.Facturas) AS SIGNED) AS NumFacturas,
       SUM(V.Ventas) AS Ventas, SUM(V.Costo) AS Costo, SUM(V.Ventas) - SUM(V.Costo) AS Utilidad,
       CASE WHEN SUM(V.Ventas) <> 0
            THEN ROUND((SUM(V.Ventas) - SUM(V.Costo)) * 100 / SUM(V.Ventas), 2)
            ELSE 0 END AS PctjeUtilidad
  FROM (SELECT O.ClienteID, 1 AS Ordenes, 0 AS Facturas, O.SubTotalConDcto AS Ventas,
               COALESCE((SELECT SUM(D.CantidadUtilizada * D.CostoUnitario) FROM OrdenesDeServicioDet D
                          WHERE D.OrdenDeServicioID = O.OrdenDeServicioID), 0) AS Costo
          FROM OrdenesDeServicioHdr O
         WHERE O.Status IN ('Cerrada', 'Facturada')
        UNION ALL
        SELECT F.ClienteID, 0, 1, F.SubTotalConDesc,
               COALESCE((SELECT SUM(D.Cantidad * D.CostoUnitario) FROM DatosEnFacturaDet D
                          WHERE D.NoFactura = F.NoFactura), 0)
          FROM DatosEnFacturaHdr F
         WHERE F.Status <> 'En Captura' AND COALESCE(F.VienedeOS, '') = '') V
       LEFT JOIN Clientes C ON V.ClienteID = C.ClienteID
 GROUP BY V.ClienteID, C.Nombre;

CREATE OR REPLACE VIEW vwrptRentabilidadPorArticulo AS
SELECT A.CategoriaID, CA.Descripcion AS Categoria, V.ArticuloID, A.Descripcion,
       A.UnidadDeMedidaID, SUM(V.Cantidad) AS CantidadVendida, SUM(V.Ventas) AS Ventas,
       SUM(V.Costo) AS Costo, SUM(V.Ventas) - SUM(V.Costo) AS Utilidad,
       CASE WHEN SUM(V.Ventas) <> 0
            THEN ROUND((SUM(V.Ventas) - SUM(V.Costo)) * 100 / SUM(V.Ventas), 2)
            ELSE 0 END AS PctjeUtilidad
  FROM (SELECT D.CveDeRecurso AS ArticuloID, D.CantidadUtilizada AS Cantidad, D.Importe AS Ventas,
               D.CantidadUtilizada * D.CostoUnitario AS Costo
          FROM OrdenesDeServicioDet D
               INNER JOIN OrdenesDeServicioHdr O ON D.OrdenDeServicioID = O.OrdenDeServicioID
         WHERE D.TipoDeRecurso = 'Refacción' AND O.Status IN ('Cerrada', 'Facturada')
        UNION ALL
        SELECT D.ArticuloID, D.Cantidad, D.Importe, D.Cantidad * D.CostoUnitario
          FROM DatosEnFacturaDet D
               INNER JOIN DatosEnFacturaHdr F ON D.NoFactura = F.NoFactura
         WHERE F.Status <> 'En Captura' AND COALESCE(F.VienedeOS, '') = '') V
       INNER JOIN Articulos A ON V.ArticuloID = A.ArticuloID
       LEFT JOIN CategoriasDeArticulos CA ON A.CategoriaID = CA.CategoriaID
 GROUP BY A.CategoriaID, CA.Descripcion, V.ArticuloID, A.Descripcion, A.UnidadDeMedidaID;

-- ---------------------------------------------------------------------------------------------
-- Receivables and payables
-- ---------------------------------------------------------------------------------------------

-- Open invoices (balance of at least 0.01) with their balance in the bucket of days past due.
CREATE OR REPLACE VIEW vwrptantiguedadsaldosclientes AS
SELECT F.ClienteID, C.Nombre, F.NoFactura, F.FechaFactura, F.FechaVencimiento, F.Total, F.Saldo,
       GREATEST(DATEDIFF(CURDATE(), F.FechaVencimiento), 0) AS DiasVencidos,
       CASE WHEN DATEDIFF(CURDATE(), F.FechaVencimiento) <= 0 THEN F.Saldo ELSE 0 END AS PorVencer,
       CASE WHEN DATEDIFF(CURDATE(), F.FechaVencimiento) BETWEEN 1 AND 30 THEN F.Saldo ELSE 0 END AS De1a30,
       CASE WHEN DATEDIFF(CURDATE(), F.FechaVencimiento) BETWEEN 31 AND 60 THEN F.Saldo ELSE 0 END AS De31a60,
       CASE WHEN DATEDIFF(CURDATE(), F.FechaVencimiento) BETWEEN 61 AND 90 THEN F.Saldo ELSE 0 END AS De61a90,
       CASE WHEN DATEDIFF(CURDATE(), F.FechaVencimiento) > 90 THEN F.Saldo ELSE 0 END AS MasDe90
  FROM DatosEnFacturaHdr F
       LEFT JOIN Clientes C ON F.ClienteID = C.ClienteID
 WHERE F.Status <> 'En Captura' AND F.Saldo >= 0.01
 ORDER BY F.ClienteID, F.FechaVencimiento, F.NoFactura;

CREATE OR REPLACE VIEW vwrptantiguedadsaldosproveedores AS
SELECT P.ProveedorID, PR.Nombre, P.NoPasivo, P.FechaPasivo, P.FechaVencimiento, P.Total, P.Saldo,
       GREATEST(DATEDIFF(CURDATE(), P.FechaVencimiento), 0) AS DiasVencidos,
       CASE WHEN DATEDIFF(CURDATE(), P.FechaVencimiento) <= 0 THEN P.Saldo ELSE 0 END AS PorVencer,
       CASE WHEN DATEDIFF(CURDATE(), P.FechaVencimiento) BETWEEN 1 AND 30 THEN P.Saldo ELSE 0 END AS De1a30,
       CASE WHEN DATEDIFF(CURDATE(), P.FechaVencimiento) BETWEEN 31 AND 60 THEN P.Saldo ELSE 0 END AS De31a60,
       CASE WHEN DATEDIFF(CURDATE(), P.FechaVencimiento) BETWEEN 61 AND 90 THEN P.Saldo ELSE 0 END AS De61a90,
       CASE WHEN DATEDIFF(CURDATE(), P.FechaVencimiento) > 90 THEN P.Saldo ELSE 0 END AS MasDe90
  FROM PasivosHdr P
       LEFT JOIN Proveedores PR ON P.ProveedorID = PR.ProveedorID
 WHERE P.Status <> 'En Captura' AND P.Saldo >= 0.01
 ORDER BY P.ProveedorID, P.FechaVencimiento, P.NoPasivo;

-- Statement of account: invoices are charges; payments (per invoice paid) and advances received
-- are credits. Applying an advance to an invoice moves no money, so it is not listed. Saldo is
-- the running balance of the client.
CREATE OR REPLACE VIEW vwrptEstadoDeCuentaCliente AS
SELECT M.ClienteID, C.Nombre, M.Fecha, M.Movimiento, M.Documento, M.Referencia, M.Cargo, M.Abono,
       SUM(M.Cargo - M.Abono) OVER (PARTITION BY M.ClienteID ORDER BY M.Fecha, M.Orden, M.Documento
                                    ROWS UNBOUNDED PRECEDING) AS Saldo
  FROM (SELECT F.ClienteID, F.FechaFactura AS Fecha, 1 AS Orden, 'Factura' AS Movimiento,
               F.NoFactura AS Documento, F.Referencia, F.Total AS Cargo, 0 AS Abono
          FROM DatosEnFacturaHdr F
         WHERE F.Status <> 'En Captura'
        UNION ALL
        SELECT H.ClienteID, H.FechaDeAplic, 2, 'Pago', H.AplDePagoID, D.NoFactura, 0, D.ImporteAPagar
          FROM AplicPagosHdr H
               INNER JOIN AplicPagosDet D ON H.AplDePagoID = D.AplDePagoID
         WHERE H.Status = 'Aplicado' AND H.TipoDeAplic = 'Pago'
        UNION ALL
        SELECT A.ClienteID, A.FechaDeRegistro, 3, 'Anticipo', A.AnticipoID, A.Referencia, 0, A.Importe
          FROM AnticiposDeCtes A
         WHERE A.Status <> 'En Captura') M
       LEFT JOIN Clientes C ON M.ClienteID = C.ClienteID
 ORDER BY M.ClienteID, M.Fecha, M.Orden, M.Documento;

CREATE OR REPLACE VIEW vwrptestadodecuentaproveedores AS
SELECT M.ProveedorID, PR.Nombre, M.Fecha, M.Movimiento, M.Documento, M.Referencia, M.Cargo, M.Abono,
       SUM(M.Cargo - M.Abono) OVER (PARTITION BY M.ProveedorID ORDER BY M.Fecha, M.Orden, M.Documento
                                    ROWS UNBOUNDED PRECEDING) AS Saldo
  FROM (SELECT P.ProveedorID, P.FechaPasivo AS Fecha, 1 AS Orden, 'Factura' AS Movimiento,
               P.NoPasivo AS Documento, P.Referencia, P.Total AS Cargo, 0 AS Abono
          FROM PasivosHdr P
         WHERE P.Status <> 'En Captura'
        UNION ALL
        SELECT H.ProveedorID, H.FechaDeAplic, 2, 'Pago', H.AplDePagoID, D.NoPasivo, 0, D.ImporteAPagar
          FROM AplicPagosProvHdr H
               INNER JOIN AplicPagosProvDet D ON H.AplDePagoID = D.AplDePagoID
         WHERE H.Status = 'Aplicado' AND H.TipoDeAplic = 'Pago'
        UNION ALL
        SELECT A.ProveedorID, A.FechaDeRegistro, 3, 'Anticipo', A.AnticipoID, A.Referencia, 0, A.Importe
          FROM AnticiposDeProv A
         WHERE A.Status <> 'En Captura') M
       LEFT JOIN Proveedores PR ON M.ProveedorID = PR.ProveedorID
 ORDER BY M.ProveedorID, M.Fecha, M.Orden, M.Documento;

-- Money in and out: client payments, client advances and other income against supplier
-- payments, supplier advances and other expenses.
CREATE OR REPLACE VIEW vwrptIngresosEgresos AS
SELECT H.FechaDeAplic AS Fecha, 'Ingreso' AS Tipo, 'Pago de cliente' AS Concepto,
       H.AplDePagoID AS Documento, H.ClienteID AS ClienteProveedorID, C.Nombre, H.FormaDePago,
       H.Referencia, H.TotalAplicado AS Ingreso, 0 AS Egreso
  FROM AplicPagosHdr H LEFT JOIN Clientes C ON H.ClienteID = C.ClienteID
 WHERE H.Status = 'Aplicado' AND H.TipoDeAplic = 'Pago'
UNION ALL
SELECT A.FechaDeRegistro, 'Ingreso', 'Anticipo de cliente', A.AnticipoID, A.ClienteID, C.Nombre,
       A.FormaDePago, A.Referencia, A.Importe, 0
  FROM AnticiposDeCtes A LEFT JOIN Clientes C ON A.ClienteID = C.ClienteID
 WHERE A.Status <> 'En Captura'
UNION ALL
SELECT I.Fecha, 'Ingreso', I.Concepto, I.OtroIngresoID, I.ClienteID, C.Nombre, I.FormaDePago,
       I.Referencia, I.Importe, 0
  FROM OtrosIngresos I LEFT JOIN Clientes C ON I.ClienteID = C.ClienteID
 WHERE I.Status <> 'En Captura'
UNION ALL
SELECT H.FechaDeAplic, 'Egreso', 'Pago a proveedor', H.AplDePagoID, H.ProveedorID, P.Nombre,
       H.FormaDePago, H.Referencia, 0, H.TotalAplicado
  FROM AplicPagosProvHdr H LEFT JOIN Proveedores P ON H.ProveedorID = P.ProveedorID
 WHERE H.Status = 'Aplicado' AND H.TipoDeAplic = 'Pago'
UNION ALL
SELECT A.FechaDeRegistro, 'Egreso', 'Anticipo a proveedor', A.AnticipoID, A.ProveedorID, P.Nombre,
       A.FormaDePago, A.Referencia, 0, A.Importe
  FROM AnticiposDeProv A LEFT JOIN Proveedores P ON A.ProveedorID = P.ProveedorID
 WHERE A.Status <> 'En Captura'
UNION ALL
SELECT E.Fecha, 'Egreso', E.Concepto, E.OtroEgresoID, E.ProveedorID, P.Nombre, E.FormaDePago,
       E.Referencia, 0, E.Importe
  FROM OtrosEgresos E LEFT JOIN Proveedores P ON E.ProveedorID = P.ProveedorID
 WHERE E.Status <> 'En Captura';
