-- Payables: supplier invoices (PasivosHdr/Det), payments and advances applied to them
-- (AplicPagosProvHdr/Det), supplier advances (AnticiposDeProv) and other expenses (OtrosEgresos).
-- A supplier invoice is 'En Captura' until registered ('Registrada'); from then on its Saldo is
-- Total less TotalPagos, and each applied payment lowers it. A payment lot becomes 'Aplicado' once;
-- advances and other expenses become 'Registrado'.
USE carservicemanager;

DELIMITER $$

-- A new supplier invoice header (modCxP.AgregarPasivoHdr). pSubTotal2 repeats pSubTotal and is
-- not stored again; LoteRecep starts empty and is set when the invoice is registered.
DROP PROCEDURE IF EXISTS spIngresaDatosPasivoNuevo$$
CREATE PROCEDURE spIngresaDatosPasivoNuevo(IN pNoPasivo VARCHAR(20), IN pSerie VARCHAR(10),
    IN pVienedePOS VARCHAR(20), IN pProveedorID VARCHAR(20), IN pFechaPasivo DATE,
    IN pFechaVencimiento DATE, IN pReferencia VARCHAR(50), IN pComentarios TEXT,
    IN pDiasCredito INT, IN pSubTotal DECIMAL(15,2), IN pImpuesto DECIMAL(15,2),
    IN pPctjeImpuesto DECIMAL(10,4), IN pDesctoPctje DECIMAL(10,4), IN pDesctoImporte DECIMAL(15,2),
    IN pSubTotalConDesc DECIMAL(15,2), IN pSubTotal2 DECIMAL(15,2), IN pTotal DECIMAL(15,2),
    IN pTotalPagos DECIMAL(15,2), IN pSaldo DECIMAL(15,2), IN pStatus VARCHAR(20))
BEGIN
    INSERT INTO PasivosHdr (NoPasivo, Serie, VienedePOS, ProveedorID, FechaPasivo, FechaVencimiento,
           Referencia, Comentarios, DiasCredito, SubTotal, Impuesto, PctjeImpuesto, DesctoPctje,
           DesctoImporte, SubTotalConDesc, Total, TotalPagos, Saldo, LoteRecep, Status)
    VALUES (pNoPasivo, pSerie, pVienedePOS, pProveedorID, pFechaPasivo, pFechaVencimiento,
           pReferencia, pComentarios, pDiasCredito, pSubTotal, pImpuesto, pPctjeImpuesto, pDesctoPctje,
           pDesctoImporte, pSubTotalConDesc, pTotal, pTotalPagos, pSaldo, '', pStatus);
END$$

-- One line of a supplier invoice (modCxP.GrabarDatosDeGridPasivo, once per grid row on every
-- save). A line read back from the database carries its IDTransaccion and is rewritten; a line
-- added on screen carries 0 and is added with the invoice's next number.
DROP PROCEDURE IF EXISTS spIngresaTransaccionPasivo$$
CREATE PROCEDURE spIngresaTransaccionPasivo(IN pNoPasivo VARCHAR(20), IN pLineID INT,
    IN pArticuloID VARCHAR(30), IN pDescripcion VARCHAR(150), IN pAlmacenID VARCHAR(20),
    IN pLocalizacionID VARCHAR(20), IN pCantidad DECIMAL(15,2), IN pUnidadMedidaID VARCHAR(20),
    IN pPrecioUnitario DECIMAL(15,2), IN pImporte DECIMAL(15,2))
BEGIN
    IF pLineID > 0 AND EXISTS (SELECT 1 FROM PasivosDet WHERE NoPasivo = pNoPasivo AND IDTransaccion = pLineID) THEN
        UPDATE PasivosDet
           SET ArticuloID = pArticuloID, Descripcion = pDescripcion, AlmacenID = pAlmacenID,
               LocalizacionID = pLocalizacionID, Cantidad = pCantidad, UnidadMedidaID = pUnidadMedidaID,
               PrecioUnitario = pPrecioUnitario, Importe = pImporte
         WHERE NoPasivo = pNoPasivo AND IDTransaccion = pLineID;
    ELSE
        INSERT INTO PasivosDet (NoPasivo, IDTransaccion, ArticuloID, Descripcion, AlmacenID,
               LocalizacionID, Cantidad, UnidadMedidaID, PrecioUnitario, Importe)
        SELECT pNoPasivo, COALESCE(MAX(IDTransaccion), 0) + 1, pArticuloID, pDescripcion, pAlmacenID,
               pLocalizacionID, pCantidad, pUnidadMedidaID, pPrecioUnitario, pImporte
          FROM PasivosDet WHERE NoPasivo = pNoPasivo;
    END IF;
END$$

-- Registers a supplier invoice still 'En Captura' (frmPasivos, Registrar): its balance opens at
-- Total less TotalPagos, and its article lines come into stock through an entry lot ('EN', applied
-- at once) whose number is kept in LoteRecep. Lines without an article move no stock.
DROP PROCEDURE IF EXISTS spRegistrarPasivoAplicado$$
CREATE PROCEDURE spRegistrarPasivoAplicado(IN pNoPasivo VARCHAR(20))
BEGIN
    DECLARE vLoteID VARCHAR(20) DEFAULT '';

    IF EXISTS (SELECT 1 FROM PasivosHdr WHERE NoPasivo = pNoPasivo AND Status = 'En Captura') THEN
        IF EXISTS (SELECT 1 FROM PasivosDet WHERE NoPasivo = pNoPasivo AND COALESCE(ArticuloID, '') <> '') THEN
            SET vLoteID = SigNumDeLoteDeInv();
            INSERT INTO TransInventarioHdr (LoteID, TipoDeLote, Fecha, Status, Manejo, DeAlmacen, AAlmacen,
                   TotalCantidad, TotalImporte, FechaCreacion, SetupID, Observaciones)
            SELECT vLoteID, 'EN', H.FechaPasivo, 'Retenido', '', '', '', SUM(D.Cantidad), SUM(D.Importe),
                   CURDATE(), 'CSM', CONCAT('Pasivo ', H.NoPasivo)
              FROM PasivosHdr H INNER JOIN PasivosDet D ON H.NoPasivo = D.NoPasivo
             WHERE H.NoPasivo = pNoPasivo AND COALESCE(D.ArticuloID, '') <> ''
             GROUP BY H.NoPasivo, H.FechaPasivo;
            INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, AAlmacenID,
                   LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario,
                   Importe, Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
            SELECT vLoteID, H.NoPasivo, D.ArticuloID, D.Descripcion, D.AlmacenID, '', D.LocalizacionID, '',
                   D.Cantidad, D.UnidadMedidaID, H.FechaPasivo, D.PrecioUnitario, D.Importe, '', 'Retenida',
                   CURDATE(), 'Entrada', 'CSM'
              FROM PasivosHdr H INNER JOIN PasivosDet D ON H.NoPasivo = D.NoPasivo
             WHERE H.NoPasivo = pNoPasivo AND COALESCE(D.ArticuloID, '') <> ''
             ORDER BY D.IDTransaccion;
            CALL spAplicarEntradaDeInventario(vLoteID);
        END IF;

        UPDATE PasivosHdr
           SET Status = 'Registrada', LoteRecep = vLoteID, TotalPagos = COALESCE(TotalPagos, 0),
               Saldo = Total - COALESCE(TotalPagos, 0)
         WHERE NoPasivo = pNoPasivo;
    END IF;
END$$

-- One invoice line of a payment lot (modPagosAProveedores, after the lot's lines are deleted).
DROP PROCEDURE IF EXISTS spIngresaTransaccionPagoProveedor$$
CREATE PROCEDURE spIngresaTransaccionPagoProveedor(IN pAplDePagoID VARCHAR(20), IN pNoPasivo VARCHAR(20),
    IN pReferencia VARCHAR(50), IN pFechaPasivo DATE, IN pImporteDeFactura DECIMAL(15,2),
    IN pSaldoDeFactura DECIMAL(15,2), IN pImporteAPagar DECIMAL(15,2))
BEGIN
    INSERT INTO AplicPagosProvDet (AplDePagoID, NoPasivo, FechaPasivo, Referencia, ImporteDeFactura,
           SaldoDeFactura, ImporteAPagar)
    VALUES (pAplDePagoID, pNoPasivo, pFechaPasivo, pReferencia, pImporteDeFactura, pSaldoDeFactura,
           pImporteAPagar);
END$$

-- Applies a payment lot not yet 'Aplicado' (frmPagosAProveedores, Aplicar, after its own checks of
-- the totals and balances): each invoice's TotalPagos rises and its Saldo falls by what the lot
-- pays it; a lot of type 'Anticipo' also lowers the advance's Saldo by what it applied.
DROP PROCEDURE IF EXISTS spAplicarPagoAProveedor$$
CREATE PROCEDURE spAplicarPagoAProveedor(IN pAplDePagoID VARCHAR(20))
BEGIN
    IF EXISTS (SELECT 1 FROM AplicPagosProvHdr WHERE AplDePagoID = pAplDePagoID AND COALESCE(Status, '') <> 'Aplicado') THEN
        UPDATE PasivosHdr P
               INNER JOIN (SELECT NoPasivo, SUM(ImporteAPagar) AS Importe FROM AplicPagosProvDet
                            WHERE AplDePagoID = pAplDePagoID GROUP BY NoPasivo) D ON P.NoPasivo = D.NoPasivo
           SET P.TotalPagos = COALESCE(P.TotalPagos, 0) + D.Importe, P.Saldo = P.Saldo - D.Importe;

        UPDATE AnticiposDeProv A
               INNER JOIN AplicPagosProvHdr H ON A.AnticipoID = H.AnticipoID
           SET A.Saldo = A.Saldo - (SELECT COALESCE(SUM(ImporteAPagar), 0) FROM AplicPagosProvDet
                                     WHERE AplDePagoID = pAplDePagoID)
         WHERE H.AplDePagoID = pAplDePagoID AND H.TipoDeAplic = 'Anticipo';

        UPDATE AplicPagosProvHdr SET Status = 'Aplicado' WHERE AplDePagoID = pAplDePagoID;
    END IF;
END$$

-- Registers an advance to a supplier still 'En Captura' (frmRegistrarAnticiposProveedores): its
-- whole amount is the balance left to apply to invoices.
DROP PROCEDURE IF EXISTS spRegistrarAnticipoAProveedor$$
CREATE PROCEDURE spRegistrarAnticipoAProveedor(IN pAnticipoID VARCHAR(20))
BEGIN
    UPDATE AnticiposDeProv SET Status = 'Registrado', Saldo = Importe
     WHERE AnticipoID = pAnticipoID AND Status = 'En Captura';
END$$

-- Registers another expense still 'En Captura' (frmRegOtrosEgresos).
DROP PROCEDURE IF EXISTS spRegistrarOtrosEgresos$$
CREATE PROCEDURE spRegistrarOtrosEgresos(IN pOtroEgresoID VARCHAR(20))
BEGIN
    UPDATE OtrosEgresos SET Status = 'Registrado' WHERE OtroEgresoID = pOtroEgresoID AND Status = 'En Captura';
END$$

DELIMITER ;
