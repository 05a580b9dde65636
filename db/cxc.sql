-- Receivables: invoices, client payments, advances and other income (modCxC, modPagos,
-- modAnticipos, modOtrosIngresos). Loaded after db/carservicemanager.sql.
-- Invoices go 'En Captura' -> 'Registrada'; payment lots 'En Captura' -> 'Aplicado'; advances and
-- other income 'En Captura' -> 'Registrado'. DatosEnFacturaHdr.TotalPagos and Saldo, and
-- AnticiposDeCtes.Saldo, are kept by the procedures below.

USE carservicemanager;

DELIMITER $$

-- modCxC.AgregarFacturaHdr: a new invoice header. pSubtotal2 carries the same subtotal again.
DROP PROCEDURE IF EXISTS spIngresaDatosFacturaNueva$$
CREATE PROCEDURE spIngresaDatosFacturaNueva(IN pNoFactura VARCHAR(20), IN pSerie VARCHAR(10),
    IN pVieneOS VARCHAR(20), IN pClienteID VARCHAR(20), IN pFechaFactura DATE,
    IN pFechaVencimiento DATE, IN pReferencia VARCHAR(50), IN pComentarios TEXT,
    IN pDiasCredito INT, IN pSubtotal DECIMAL(15,2), IN pImpuesto DECIMAL(15,2),
    IN pPctjeImpuesto DECIMAL(10,4), IN pDesctoPctje DECIMAL(10,4), IN pDesctoImporte DECIMAL(15,2),
    IN pSubTotalConDesc DECIMAL(15,2), IN pSubtotal2 DECIMAL(15,2), IN pTotal DECIMAL(15,2),
    IN pTotalPagos DECIMAL(15,2), IN pSaldo DECIMAL(15,2), IN pStatus VARCHAR(20))
BEGIN
    INSERT INTO DatosEnFacturaHdr (NoFactura, Serie, VienedeOS, ClienteID, FechaFactura,
        FechaVencimiento, Referencia, Comentarios, DiasCredito, SubTotal, Impuesto, PctjeImpuesto,
        DesctoPctje, DesctoImporte, SubTotalConDesc, Total, TotalPagos, Saldo, LoteSalida, Status)
    VALUES (pNoFactura, pSerie, pVieneOS, pClienteID, pFechaFactura, pFechaVencimiento,
        pReferencia, pComentarios, pDiasCredito, pSubtotal, pImpuesto, pPctjeImpuesto,
        pDesctoPctje, pDesctoImporte, pSubTotalConDesc, pTotal, pTotalPagos, pSaldo, '', pStatus);
END$$

-- modCxC.GrabarDatosDeGridFactura: one invoice line per grid row.
DROP PROCEDURE IF EXISTS spIngresaTransaccionFactura$$
CREATE PROCEDURE spIngresaTransaccionFactura(IN pNoFactura VARCHAR(20), IN pArticuloID VARCHAR(30),
    IN pDescripcion VARCHAR(150), IN pAlmacenID VARCHAR(20), IN pLocalizacionID VARCHAR(20),
    IN pCantidad DECIMAL(15,2), IN pUnidadMedidaID VARCHAR(20), IN pCostoUnitario DECIMAL(15,2),
    IN pPrecioUnitario DECIMAL(15,2), IN pImporte DECIMAL(15,2))
BEGIN
    INSERT INTO DatosEnFacturaDet (NoFactura, ArticuloID, Descripcion, AlmacenID, LocalizacionID,
        Cantidad, UnidadMedidaID, CostoUnitario, PrecioUnitario, Importe, SetupID)
    VALUES (pNoFactura, pArticuloID, pDescripcion, pAlmacenID, pLocalizacionID, pCantidad,
        pUnidadMedidaID, pCostoUnitario, pPrecioUnitario, pImporte, 'CSM');
END$$

-- frmFactura Registrar (modCxC.AplicarFacturaACliente): an invoice in capture becomes
-- 'Registrada' and owes its total less what was paid. The article lines of an invoice made on
-- this screen (not from a service order, whose parts already left stock) leave the stock of their
-- warehouse and location through an exit lot ('SA', applied at once by spAplicarSalidaDeInventario
-- of db/inventarios.sql), kept in LoteSalida.
DROP PROCEDURE IF EXISTS spRegistrarFacturaAplicada$$
CREATE PROCEDURE spRegistrarFacturaAplicada(IN pFacturaID VARCHAR(20))
BEGIN
    DECLARE vLote VARCHAR(20) DEFAULT '';
    DECLARE vFecha DATE;

    IF EXISTS (SELECT 1 FROM DatosEnFacturaHdr WHERE NoFactura = pFacturaID AND Status = 'En Captura') THEN
        IF (SELECT IFNULL(VienedeOS, '') FROM DatosEnFacturaHdr WHERE NoFactura = pFacturaID) = ''
           AND EXISTS (SELECT 1 FROM DatosEnFacturaDet WHERE NoFactura = pFacturaID AND IFNULL(ArticuloID, '') <> '') THEN
            SET vLote = SigNumDeLoteDeInv();
            SELECT FechaFactura INTO vFecha FROM DatosEnFacturaHdr WHERE NoFactura = pFacturaID;

            INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID,
                AAlmacenID, LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans,
                CostoUnitario, Importe, Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
            SELECT vLote, pFacturaID, ArticuloID, Descripcion, AlmacenID, '', LocalizacionID, '',
                   Cantidad, UnidadMedidaID, vFecha, CostoUnitario, Cantidad * CostoUnitario,
                   CONCAT('Factura ', pFacturaID), 'Retenida', CURDATE(), 'Salida', 'CSM'
              FROM DatosEnFacturaDet WHERE NoFactura = pFacturaID AND IFNULL(ArticuloID, '') <> '';

            INSERT INTO TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen,
                AAlmacen, TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones)
            SELECT vLote, 'SA', vFecha, 'Retenido', '', '', '', SUM(Cantidad), SUM(Importe),
                   CURDATE(), 'CSM', CONCAT('Factura ', pFacturaID)
              FROM TransInventarioDet WHERE LoteID = vLote;

            CALL spAplicarSalidaDeInventario(vLote);
        END IF;

        UPDATE DatosEnFacturaHdr
           SET Status = 'Registrada', LoteSalida = vLote, TotalPagos = IFNULL(TotalPagos, 0),
               Saldo = Total - IFNULL(TotalPagos, 0)
         WHERE NoFactura = pFacturaID;
    END IF;
END$$

-- modPagos.GuardarDetallePagos: one invoice line of a payment lot.
DROP PROCEDURE IF EXISTS spIngresaTransaccionPago$$
CREATE PROCEDURE spIngresaTransaccionPago(IN pPagoID VARCHAR(20), IN pNoFactura VARCHAR(20),
    IN pReferencia VARCHAR(50), IN pFechaFactura DATE, IN pImporteFactura DECIMAL(15,2),
    IN pSaldo DECIMAL(15,2), IN pImporteAPagar DECIMAL(15,2))
BEGIN
    INSERT INTO AplicPagosDet (AplDePagoID, NoFactura, FechaFactura, Referencia, ImporteDeFactura,
        SaldoDeFactura, ImporteAPagar)
    VALUES (pPagoID, pNoFactura, pFechaFactura, pReferencia, pImporteFactura, pSaldo, pImporteAPagar);
END$$

-- frmPagos Aplicar (modPagos.AplicarPagoACliente): each line's amount is paid on its invoice; an
-- advance lot ('Anticipo') also spends that much of the advance. The lot becomes 'Aplicado'. A lot
-- already applied is left as it is.
DROP PROCEDURE IF EXISTS spAplicarPagoACliente$$
CREATE PROCEDURE spAplicarPagoACliente(IN pPagoID VARCHAR(20))
BEGIN
    DECLARE vTotal DECIMAL(15,2);

    IF EXISTS (SELECT 1 FROM AplicPagosHdr WHERE AplDePagoID = pPagoID AND IFNULL(Status, '') <> 'Aplicado') THEN
        UPDATE DatosEnFacturaHdr F
               INNER JOIN (SELECT NoFactura, SUM(ImporteAPagar) AS Pagado FROM AplicPagosDet
                            WHERE AplDePagoID = pPagoID GROUP BY NoFactura) D ON F.NoFactura = D.NoFactura
           SET F.TotalPagos = IFNULL(F.TotalPagos, 0) + D.Pagado, F.Saldo = F.Saldo - D.Pagado;

        SELECT IFNULL(SUM(ImporteAPagar), 0) INTO vTotal FROM AplicPagosDet WHERE AplDePagoID = pPagoID;

        UPDATE AnticiposDeCtes A INNER JOIN AplicPagosHdr H ON A.AnticipoID = H.AnticipoID
           SET A.Saldo = A.Saldo - vTotal
         WHERE H.AplDePagoID = pPagoID AND H.TipoDeAplic = 'Anticipo';

        UPDATE AplicPagosHdr SET Status = 'Aplicado', TotalAplicado = vTotal WHERE AplDePagoID = pPagoID;
    END IF;
END$$

-- frmRegAnticipos Registrar (modAnticipos.RegistrarAnticipoACliente): the advance counts from now
-- on, with all of it left to apply.
DROP PROCEDURE IF EXISTS spRegistrarAnticipoACliente$$
CREATE PROCEDURE spRegistrarAnticipoACliente(IN pAnticipoID VARCHAR(20))
BEGIN
    UPDATE AnticiposDeCtes SET Status = 'Registrado', Saldo = Importe
     WHERE AnticipoID = pAnticipoID AND Status = 'En Captura';
END$$

-- frmRegOtrosIngresos Registrar (modOtrosIngresos.RegistrarOtrosIngresos).
DROP PROCEDURE IF EXISTS spRegistrarOtrosIngresos$$
CREATE PROCEDURE spRegistrarOtrosIngresos(IN pOtroIngresoID VARCHAR(20))
BEGIN
    UPDATE OtrosIngresos SET Status = 'Registrado'
     WHERE OtroIngresoID = pOtroIngresoID AND Status = 'En Captura';
END$$

DELIMITER ;
