-- Inventory lots (TransInventarioHdr/Det): applying entries, exits and transfers to the stock in
-- ExistenciasDeInventarios, and the cost update of an entry. A lot is applied once: its Status
-- becomes 'Aplicado' and its lines 'Aplicada'; a lot already 'Aplicado' is left as it is.
USE carservicemanager;

DELIMITER $$

-- Adds each line's quantity to the stock of its article, warehouse and location (frmEntradasDeInventario,
-- and a part returned from a service order).
DROP PROCEDURE IF EXISTS spAplicarEntradaDeInventario$$
CREATE PROCEDURE spAplicarEntradaDeInventario(IN pLoteID VARCHAR(20))
BEGIN
    IF EXISTS (SELECT 1 FROM TransInventarioHdr WHERE LoteID = pLoteID AND COALESCE(Status, '') <> 'Aplicado') THEN
        INSERT INTO ExistenciasDeInventarios (ArticuloID, AlmacenID, LocalizacionID, Existencia)
        SELECT ArticuloID, AlmacenID, LocalizacionID, SUM(Cantidad)
          FROM TransInventarioDet WHERE LoteID = pLoteID
         GROUP BY ArticuloID, AlmacenID, LocalizacionID
            ON DUPLICATE KEY UPDATE Existencia = COALESCE(ExistenciasDeInventarios.Existencia, 0) + VALUES(Existencia);
        UPDATE TransInventarioDet SET StatusPartida = 'Aplicada' WHERE LoteID = pLoteID;
        UPDATE TransInventarioHdr SET Status = 'Aplicado' WHERE LoteID = pLoteID;
    END IF;
END$$

-- Takes each line's quantity out of the stock of its article, warehouse and location
-- (frmSalidasDeInventario, which checks the stock first, and a part put on a service order).
DROP PROCEDURE IF EXISTS spAplicarSalidaDeInventario$$
CREATE PROCEDURE spAplicarSalidaDeInventario(IN pLoteID VARCHAR(20))
BEGIN
    IF EXISTS (SELECT 1 FROM TransInventarioHdr WHERE LoteID = pLoteID AND COALESCE(Status, '') <> 'Aplicado') THEN
        INSERT INTO ExistenciasDeInventarios (ArticuloID, AlmacenID, LocalizacionID, Existencia)
        SELECT ArticuloID, AlmacenID, LocalizacionID, -SUM(Cantidad)
          FROM TransInventarioDet WHERE LoteID = pLoteID
         GROUP BY ArticuloID, AlmacenID, LocalizacionID
            ON DUPLICATE KEY UPDATE Existencia = COALESCE(ExistenciasDeInventarios.Existencia, 0) + VALUES(Existencia);
        UPDATE TransInventarioDet SET StatusPartida = 'Aplicada' WHERE LoteID = pLoteID;
        UPDATE TransInventarioHdr SET Status = 'Aplicado' WHERE LoteID = pLoteID;
    END IF;
END$$

-- The cost of an entry line becomes the article's current cost (frmEntradasDeInventario, when the
-- user answers yes after applying).
DROP PROCEDURE IF EXISTS spActualizarCostoDeArticuloPorEntrada$$
CREATE PROCEDURE spActualizarCostoDeArticuloPorEntrada(IN pArticuloID VARCHAR(30), IN pCosto DECIMAL(15,2))
BEGIN
    UPDATE Articulos SET Costo = pCosto WHERE ArticuloID = pArticuloID;
END$$

-- A transfer lot holds, per line, the step-one row written by frmTransferDeInventario
-- ('Transfer_Paso1': out of AlmacenID/LocalizacionID into AAlmacenID/ALocalizacionID). Step two
-- is its counterpart row ('Transfer_Paso2'), whose AlmacenID/LocalizacionID are the target; it is
-- made again from step one each time until the lot is applied.
DROP PROCEDURE IF EXISTS spCrearPartidasPasoDosDeTransferenciasDeInventario$$
CREATE PROCEDURE spCrearPartidasPasoDosDeTransferenciasDeInventario(IN pLoteID VARCHAR(20))
BEGIN
    IF EXISTS (SELECT 1 FROM TransInventarioHdr WHERE LoteID = pLoteID AND COALESCE(Status, '') <> 'Aplicado') THEN
        DELETE FROM TransInventarioDet WHERE LoteID = pLoteID AND TipoDeTransaccion = 'Transfer_Paso2';
        INSERT INTO TransInventarioDet (LoteID, Referencia, ArticuloID, Descripcion, AlmacenID, AAlmacenID,
               LocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe,
               Observaciones, StatusPartida, FechaCreacion, TipoDeTransaccion, SetupID)
        SELECT LoteID, Referencia, ArticuloID, Descripcion, AAlmacenID, AAlmacenID,
               ALocalizacionID, ALocalizacionID, Cantidad, UnidadDeMedidaID, FechaTrans, CostoUnitario, Importe,
               Observaciones, StatusPartida, FechaCreacion, 'Transfer_Paso2', SetupID
          FROM TransInventarioDet
         WHERE LoteID = pLoteID AND TipoDeTransaccion = 'Transfer_Paso1';
    END IF;
END$$

-- Step-one rows take their quantity out of the source, step-two rows put it into the target.
DROP PROCEDURE IF EXISTS spAplicarTransferenciaDeInventarios$$
CREATE PROCEDURE spAplicarTransferenciaDeInventarios(IN pLoteID VARCHAR(20))
BEGIN
    IF EXISTS (SELECT 1 FROM TransInventarioHdr WHERE LoteID = pLoteID AND COALESCE(Status, '') <> 'Aplicado') THEN
        INSERT INTO ExistenciasDeInventarios (ArticuloID, AlmacenID, LocalizacionID, Existencia)
        SELECT ArticuloID, AlmacenID, LocalizacionID,
               SUM(CASE WHEN TipoDeTransaccion = 'Transfer_Paso1' THEN -Cantidad ELSE Cantidad END)
          FROM TransInventarioDet
         WHERE LoteID = pLoteID AND TipoDeTransaccion IN ('Transfer_Paso1', 'Transfer_Paso2')
         GROUP BY ArticuloID, AlmacenID, LocalizacionID
            ON DUPLICATE KEY UPDATE Existencia = COALESCE(ExistenciasDeInventarios.Existencia, 0) + VALUES(Existencia);
        UPDATE TransInventarioDet SET StatusPartida = 'Aplicada' WHERE LoteID = pLoteID;
        UPDATE TransInventarioHdr SET Status = 'Aplicado' WHERE LoteID = pLoteID;
    END IF;
END$$

DELIMITER ;
