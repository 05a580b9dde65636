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

DELIMITER ;
