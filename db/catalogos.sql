-- Catalogues. frmProveedores deletes a supplier and, when the supplier is still there afterwards,
-- tells that other records use it: the database refuses to delete a supplier that invoices,
-- advances, payments or other expenses name.
USE carservicemanager;

DELIMITER $$

DROP TRIGGER IF EXISTS trgProveedorEnUso$$
CREATE TRIGGER trgProveedorEnUso BEFORE DELETE ON Proveedores FOR EACH ROW
BEGIN
    IF EXISTS (SELECT 1 FROM PasivosHdr WHERE ProveedorID = OLD.ProveedorID)
       OR EXISTS (SELECT 1 FROM AnticiposDeProv WHERE ProveedorID = OLD.ProveedorID)
       OR EXISTS (SELECT 1 FROM AplicPagosProvHdr WHERE ProveedorID = OLD.ProveedorID)
       OR EXISTS (SELECT 1 FROM OtrosEgresos WHERE ProveedorID = OLD.ProveedorID) THEN
        SIGNAL SQLSTATE '45000' SET MESSAGE_TEXT = 'El proveedor se utiliza en otros registros';
    END IF;
END$$

DELIMITER ;
