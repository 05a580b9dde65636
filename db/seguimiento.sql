-- Customer follow-up: the e-mails of a sequence (SecuenciaSegClientesDet) are queued in
-- CorreosPorEnviar, one row per client and e-mail, with the subject and body as written (the
-- fields in brackets are filled when the mail is sent or viewed). The main window's timer sends the
-- 'PE' rows whose FechaEnvio has come and marks them 'EN'. A row is queued once: programming the
-- same lot or order again adds only what is missing. Clients without an e-mail address get none.
USE carservicemanager;

DELIMITER $$

-- frmProgEnvDeCorreoACtes (Programar): each client of the lot gets each e-mail of the lot's
-- sequence, sent the e-mail's days before the lot's reference date (FechaEspecifica). LoteOrigen
-- is the lot's key ('PRG...'), by which the sender fills the client's fields.
DROP PROCEDURE IF EXISTS spProgramarLoteDeSeguimientoAClientes$$
CREATE PROCEDURE spProgramarLoteDeSeguimientoAClientes(IN pLoteDeEnvioID VARCHAR(20))
BEGIN
    INSERT INTO CorreosPorEnviar (LoteOrigen, ClienteID, SecuenciaID, CorreoID, TipoDeCorreo,
                                  EnviarNDias, DescripcionDeReferencia, FechaDeReferencia,
                                  FechaEnvio, StatusEnvio, CuentaDeCorreo, AsuntoCorreo, CuerpoCorreo)
    SELECT H.LoteDeEnvioID, C.ClienteID, H.SecuenciaID, D.CorreoID, 'Envio directo a Clientes',
           IFNULL(D.EnvDiasAntesFecRef, 0), 'Días antes de la Fecha de Referencia', H.FechaEspecifica,
           DATE_SUB(H.FechaEspecifica, INTERVAL IFNULL(D.EnvDiasAntesFecRef, 0) DAY), 'PE',
           C.Email, D.AsuntoDeCorreo, D.CuerpoCorreo
      FROM ProgEnvCorreoACtesHdr H
           INNER JOIN ProgEnvCorreoACtesDet P ON P.LoteDeEnvioID = H.LoteDeEnvioID
           INNER JOIN Clientes C ON C.ClienteID = P.ClienteID
           INNER JOIN SecuenciaSegClientesDet D ON D.SecuenciaID = H.SecuenciaID
     WHERE H.LoteDeEnvioID = pLoteDeEnvioID
       AND IFNULL(C.Email, '') <> ''
       AND NOT EXISTS (SELECT 1 FROM CorreosPorEnviar E
                        WHERE E.LoteOrigen = H.LoteDeEnvioID AND E.ClienteID = C.ClienteID
                          AND E.CorreoID = D.CorreoID)
     ORDER BY C.ClienteID, D.CorreoID;
END$$

-- frmOrdenDeServicio, on closing an order with client follow-up (after
-- spAsignarFechaDeProximoServicio has set FechaProxServicio): the order's client gets each e-mail
-- of the order's sequence (TipoDeSecuenciaSeg). An e-mail with days after closing is sent that many
-- days after FechaDeCierre; any other, its days before FechaProxServicio. LoteOrigen is the
-- order's key ('OS...'), by which the sender fills the order's and client's fields.
DROP PROCEDURE IF EXISTS spProgramarSecuenciaDeSeguimientoDeOrdenDeServicio$$
CREATE PROCEDURE spProgramarSecuenciaDeSeguimientoDeOrdenDeServicio(IN pOrdenDeServicioID VARCHAR(20))
BEGIN
    INSERT INTO CorreosPorEnviar (LoteOrigen, ClienteID, SecuenciaID, CorreoID, TipoDeCorreo,
                                  EnviarNDias, DescripcionDeReferencia, FechaDeReferencia,
                                  FechaEnvio, StatusEnvio, CuentaDeCorreo, AsuntoCorreo, CuerpoCorreo)
    SELECT O.OrdenDeServicioID, O.ClienteID, O.TipoDeSecuenciaSeg, D.CorreoID,
           'Seguimiento de Orden de Servicio',
           IF(D.EnvDiasDespFecCie > 0, D.EnvDiasDespFecCie, IFNULL(D.EnvDiasAntesFecRef, 0)),
           IF(D.EnvDiasDespFecCie > 0, 'Días después de la Fecha de Cierre',
              'Días antes de la Fecha de Siguiente Servicio'),
           IF(D.EnvDiasDespFecCie > 0, O.FechaDeCierre, O.FechaProxServicio),
           IF(D.EnvDiasDespFecCie > 0, DATE_ADD(O.FechaDeCierre, INTERVAL D.EnvDiasDespFecCie DAY),
              DATE_SUB(O.FechaProxServicio, INTERVAL IFNULL(D.EnvDiasAntesFecRef, 0) DAY)),
           'PE', C.Email, D.AsuntoDeCorreo, D.CuerpoCorreo
      FROM OrdenesDeServicioHdr O
           INNER JOIN Clientes C ON C.ClienteID = O.ClienteID
           INNER JOIN SecuenciaSegClientesDet D ON D.SecuenciaID = O.TipoDeSecuenciaSeg
     WHERE O.OrdenDeServicioID = pOrdenDeServicioID
       AND IFNULL(C.Email, '') <> ''
       AND NOT EXISTS (SELECT 1 FROM CorreosPorEnviar E
                        WHERE E.LoteOrigen = O.OrdenDeServicioID AND E.CorreoID = D.CorreoID)
     ORDER BY D.CorreoID;
END$$

DELIMITER ;
