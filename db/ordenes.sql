-- Service orders (frmOrdenDeServicio): resource lines, mechanics, images, totals, next service,
-- saving as a template, the invoice of a closed order, and the inventory lots of the parts put on
-- an order or returned from it (applied by spAplicarSalidaDeInventario / spAplicarEntradaDeInventario,
-- db/inventarios.sql). Resource types: 'Refacción', 'Mano de Obra', 'Otros Gastos'.
USE carservicemanager;

DELIMITER $$

-- A resource line of the order (parts, modManoDeObra.AgregarManoDeObraAOrdenDeServicio, other
-- costs). Labour and other costs come with warehouse and location 'N/A'.
DROP PROCEDURE IF EXISTS spAgregarRecursoAOrdenDeServicio$$
CREATE PROCEDURE spAgregarRecursoAOrdenDeServicio(IN pOrdenDeServicioID VARCHAR(20),
    IN pTipoDeRecurso VARCHAR(20), IN pCveDeRecurso VARCHAR(30), IN pUnidadDeMedidaID VARCHAR(20),
    IN pNombreRecurso VARCHAR(150), IN pAlmacenID VARCHAR(20), IN pLocalizacionID VARCHAR(20),
    IN pCantidadRequerida DECIMAL(15,2), IN pCantidadUtilizada DECIMAL(15,2),
    IN pCostoUnitario DECIMAL(15,2), IN pPrecioUnitario DECIMAL(15,2), IN pImporte DECIMAL(15,2))
BEGIN
    INSERT INTO OrdenesDeServicioDet (OrdenDeServicioID, TipoDeRecurso, CveDeRecurso, NombreRecurso,
        UnidadDeMedidaID, AlmacenID, LocalizacionID, CantidadRequerida, CantidadUtilizada,
        CostoUnitario, PrecioUnitario, Importe)
    VALUES (pOrdenDeServicioID, pTipoDeRecurso, pCveDeRecurso, pNombreRecurso, pUnidadDeMedidaID,
        pAlmacenID, pLocalizacionID, pCantidadRequerida, pCantidadUtilizada, pCostoUnitario,
        pPrecioUnitario, pImporte);
END$$

DROP PROCEDURE IF EXISTS spAgregarMecanicoAOrdenDeServicio$$
CREATE PROCEDURE spAgregarMecanicoAOrdenDeServicio(IN pOrdenDeServicioID VARCHAR(20),
    IN pMecanicoID VARCHAR(20), IN pNombre VARCHAR(100))
BEGIN
    INSERT INTO OrdenesDeServicioMec (OrdenDeServicioID, MecanicosID, Nombre)
    VALUES (pOrdenDeServicioID, pMecanicoID, pNombre);
END$$

-- pNombreDeArchivo is the copied file's name (<order>_<n>.<ext>); the image takes the order's
-- next number, as SigNumDeImagenParaOS + 1 gave the caller.
DROP PROCEDURE IF EXISTS spAgregarImagenAOrdenDeServicio$$
CREATE PROCEDURE spAgregarImagenAOrdenDeServicio(IN pOrdenDeServicioID VARCHAR(20),
    IN pNombreDeArchivo VARCHAR(150), IN pRuta VARCHAR(255), IN pDescripcion VARCHAR(150))
BEGIN
    INSERT INTO OrdenesDeServicioImg (OrdenDeServicioID, ImagenID, NombreDeArchivo, Ruta, Descripcion)
    SELECT pOrdenDeServicioID, IFNULL(MAX(ImagenID), 0) + 1, pNombreDeArchivo, pRuta, pDescripcion
      FROM OrdenesDeServicioImg WHERE OrdenDeServicioID = pOrdenDeServicioID;
END$$

-- The header totals from the lines: the order's discount (the client's, set when the client is
-- chosen) off the subtotal, then the tax of the options (Setup IMP_Porcentaje) on the rest; the
-- balance is the total less the payments.
DROP PROCEDURE IF EXISTS spCalcularTotalesDeOS$$
CREATE PROCEDURE spCalcularTotalesDeOS(IN pOrdenDeServicioID VARCHAR(20))
BEGIN
    DECLARE vRefacciones, vManoDeObra, vOtrosGastos, vSubTotal, vDescuento, vSubTotalConDcto,
            vImpuestos DECIMAL(15,2);
    DECLARE vPctjeImpuesto DECIMAL(10,4);

    SELECT IFNULL(SUM(CASE WHEN TipoDeRecurso = 'Refacción' THEN Importe END), 0),
           IFNULL(SUM(CASE WHEN TipoDeRecurso = 'Mano de Obra' THEN Importe END), 0),
           IFNULL(SUM(CASE WHEN TipoDeRecurso = 'Otros Gastos' THEN Importe END), 0)
      INTO vRefacciones, vManoDeObra, vOtrosGastos
      FROM OrdenesDeServicioDet WHERE OrdenDeServicioID = pOrdenDeServicioID;

    SET vSubTotal = vRefacciones + vManoDeObra + vOtrosGastos;
    SELECT ROUND(vSubTotal * IFNULL(PctjeDescuento, 0) / 100, 2) INTO vDescuento
      FROM OrdenesDeServicioHdr WHERE OrdenDeServicioID = pOrdenDeServicioID;
    SET vSubTotalConDcto = vSubTotal - vDescuento;
    SELECT IFNULL(IMP_Porcentaje, 0) INTO vPctjeImpuesto FROM Setup WHERE SetupID = 'CSM';
    SET vImpuestos = ROUND(vSubTotalConDcto * vPctjeImpuesto / 100, 2);

    UPDATE OrdenesDeServicioHdr
       SET TotalRefacciones = vRefacciones, TotalManoDeObra = vManoDeObra,
           TotalOtrosGastos = vOtrosGastos, SubTotal = vSubTotal,
           PctjeDescuento = IFNULL(PctjeDescuento, 0), ImporteDeDscto = vDescuento,
           SubTotalConDcto = vSubTotalConDcto, PctjeDeImpuesto = vPctjeImpuesto,
           Impuestos = vImpuestos, TotalOrdDeServicio = vSubTotalConDcto + vImpuestos,
           TotalPagos = IFNULL(TotalPagos, 0),
           Saldo = vSubTotalConDcto + vImpuestos - IFNULL(TotalPagos, 0)
     WHERE OrdenDeServicioID = pOrdenDeServicioID;
END$$

-- Closing with follow-up: the next service is the close date plus the days of the chosen period.
DROP PROCEDURE IF EXISTS spAsignarFechaDeProximoServicio$$
CREATE PROCEDURE spAsignarFechaDeProximoServicio(IN pOrdenDeServicioID VARCHAR(20),
    IN pFechaDeCierre DATE, IN pPeriodoID VARCHAR(20))
BEGIN
    UPDATE OrdenesDeServicioHdr
       SET SigServicioEn = pPeriodoID,
           FechaProxServicio = DATE_ADD(pFechaDeCierre, INTERVAL
               IFNULL((SELECT NumDiasEnPeriodo FROM PeriodosDeSeguimiento WHERE PeriodoID = pPeriodoID), 0) DAY)
     WHERE OrdenDeServicioID = pOrdenDeServicioID;
END$$

-- A new template from the order: its vehicle type, name (NombrePlantillaOS), service, follow-up
-- and the resources used; the order then names the template.
DROP PROCEDURE IF EXISTS spGuardarDatosComoPlantilla$$
CREATE PROCEDURE spGuardarDatosComoPlantilla(IN pOrdenDeServicioID VARCHAR(20), IN pPlantillaID VARCHAR(20))
BEGIN
    INSERT INTO PlantillasOSHdr (PlantillaID, Nombre, MarcaID, ModeloID, Ano, Descripcion,
        SeguimientoCte, SigServicioEn, SecuenciaID, SetupID)
    SELECT pPlantillaID, NombrePlantillaOS, MarcaID, ModeloID, Ano, DescripDeServicio,
           IFNULL(SeguimientoCte, 0), IFNULL(SigServicioEn, ''), IFNULL(TipoDeSecuenciaSeg, ''), 'CSM'
      FROM OrdenesDeServicioHdr WHERE OrdenDeServicioID = pOrdenDeServicioID;

    INSERT INTO PlantillasOSDet (PlantillaID, TipoDeRecurso, CveRecurso, NombreRecurso,
        UnidadDeMedidaID, CantidadRequerida, SetupID)
    SELECT pPlantillaID, TipoDeRecurso, CveDeRecurso, NombreRecurso, UnidadDeMedidaID,
           CantidadUtilizada, 'CSM'
      FROM OrdenesDeServicioDet WHERE OrdenDeServicioID = pOrdenDeServicioID ORDER BY RecursoID;

    UPDATE OrdenesDeServicioHdr SET PlantillaOSID = pPlantillaID
     WHERE OrdenDeServicioID = pOrdenDeServicioID;
END$$

-- The invoice of a closed order: a registered invoice (the parts already left stock with the
-- order, so no exit lot) with the order's lines and totals, VienedeOS = the order; the order keeps
-- its number in FacturaID. An order already invoiced gets no second invoice.
DROP PROCEDURE IF EXISTS spCrearFacturaDeOrdenDeServicio$$
CREATE PROCEDURE spCrearFacturaDeOrdenDeServicio(IN pOrdenDeServicioID VARCHAR(20))
BEGIN
    DECLARE vFactura VARCHAR(20);

    IF EXISTS (SELECT 1 FROM OrdenesDeServicioHdr WHERE OrdenDeServicioID = pOrdenDeServicioID
                  AND IFNULL(FacturaID, '') = '') THEN
        SET vFactura = SigIDDeFactura();

        INSERT INTO DatosEnFacturaHdr (NoFactura, Serie, VienedeOS, ClienteID, FechaFactura,
            FechaVencimiento, Referencia, Comentarios, DiasCredito, SubTotal, Impuesto, PctjeImpuesto,
            DesctoPctje, DesctoImporte, SubTotalConDesc, Total, TotalPagos, Saldo, LoteSalida, Status)
        SELECT vFactura, 'OS', O.OrdenDeServicioID, O.ClienteID, CURDATE(),
               DATE_ADD(CURDATE(), INTERVAL IFNULL(C.DiasDeCredito, 0) DAY), O.OrdenDeServicioID,
               CONCAT('Orden de Servicio ', O.OrdenDeServicioID), IFNULL(C.DiasDeCredito, 0),
               O.SubTotal, O.Impuestos, O.PctjeDeImpuesto, O.PctjeDescuento, O.ImporteDeDscto,
               O.SubTotalConDcto, O.TotalOrdDeServicio, IFNULL(O.TotalPagos, 0),
               O.TotalOrdDeServicio - IFNULL(O.TotalPagos, 0), '', 'Registrada'
          FROM OrdenesDeServicioHdr O LEFT JOIN Clientes C ON O.ClienteID = C.ClienteID
         WHERE O.OrdenDeServicioID = pOrdenDeServicioID;

        INSERT INTO DatosEnFacturaDet (NoFactura, ArticuloID, Descripcion, AlmacenID, LocalizacionID,
            Cantidad, UnidadMedidaID, CostoUnitario, PrecioUnitario, Importe, SetupID)
        SELECT vFactura, CveDeRecurso, NombreRecurso, AlmacenID, LocalizacionID, CantidadUtilizada,
               UnidadDeMedidaID, CostoUnitario, PrecioUnitario, Importe, 'CSM'
          FROM OrdenesDeServicioDet WHERE OrdenDeServicioID = pOrdenDeServicioID ORDER BY RecursoID;

        UPDATE OrdenesDeServicioHdr SET FacturaID = vFactura WHERE OrdenDeServicioID = pOrdenDeServicioID;
    END IF;
END$$

-- The exit lot of a part put on the order ('SA', one line valued at cost), left 'Retenido' for
-- spAplicarSalidaDeInventario. The order's price and amount stay on the order's line.
DROP PROCEDURE IF EXISTS spCrearSalidaDeInventario$$
CREATE PROCEDURE spCrearSalidaDeInventario(IN pLoteID VARCHAR(20), IN pOrdenDeServicioID VARCHAR(20),
    IN pReferencia VARCHAR(50), IN pArticuloID VARCHAR(30), IN pUnidadDeMedidaID VARCHAR(20),
    IN pDescripcion VARCHAR(150), IN pAlmacenID VARCHAR(20), IN pLocalizacionID VARCHAR(20),
    IN pCantidad DECIMAL(15,2), IN pCostoUnitario DECIMAL(15,2), IN pPrecioUnitario DECIMAL(15,2),
    IN pImporte DECIMAL(15,2))
BEGIN
    INSERT INTO TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen, AAlmacen,
        TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones)
    VALUES (pLoteID, 'SA', CURDATE(), 'Retenido', '', pAlmacenID, '', pCantidad,
        pCantidad * pCostoUnitario, CURDATE(), 'CSM', CONCAT('Orden de Servicio ', pOrdenDeServicioID));

    INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, AAlmacenID,
        LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe,
        Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
    VALUES (pLoteID, pReferencia, pArticuloID, pDescripcion, pAlmacenID, '', pLocalizacionID, '',
        pCantidad, pUnidadDeMedidaID, CURDATE(), pCostoUnitario, pCantidad * pCostoUnitario,
        CONCAT('Orden de Servicio ', pOrdenDeServicioID), 'Retenida', CURDATE(), 'Salida', 'CSM');
END$$

-- The entry lot of a part returned from the order ('EN', one line at the article's cost), left
-- 'Retenido' for spAplicarEntradaDeInventario.
DROP PROCEDURE IF EXISTS spCrearEntradaDeInventario$$
CREATE PROCEDURE spCrearEntradaDeInventario(IN pLoteID VARCHAR(20), IN pOrdenDeServicioID VARCHAR(20),
    IN pReferencia VARCHAR(50), IN pArticuloID VARCHAR(30), IN pUnidadDeMedidaID VARCHAR(20),
    IN pDescripcion VARCHAR(150), IN pAlmacenID VARCHAR(20), IN pLocalizacionID VARCHAR(20),
    IN pCantidad DECIMAL(15,2), IN pCostoUnitario DECIMAL(15,2), IN pImporte DECIMAL(15,2))
BEGIN
    INSERT INTO TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen, AAlmacen,
        TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones)
    VALUES (pLoteID, 'EN', CURDATE(), 'Retenido', '', '', pAlmacenID, pCantidad, pImporte,
        CURDATE(), 'CSM', CONCAT('Orden de Servicio ', pOrdenDeServicioID));

    INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, AAlmacenID,
        LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe,
        Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
    VALUES (pLoteID, pReferencia, pArticuloID, pDescripcion, pAlmacenID, '', pLocalizacionID, '',
        pCantidad, pUnidadDeMedidaID, CURDATE(), pCostoUnitario, pImporte,
        CONCAT('Orden de Servicio ', pOrdenDeServicioID), 'Retenida', CURDATE(), 'Entrada', 'CSM');
END$$

DELIMITER ;
