-- Brings a version 1.0 CarService Manager database to 1.1. clsActualizadorVersiones feeds this
-- file to the mysql client without naming a database, and records 1.1 in Version after it runs.
USE carservicemanager;

UPDATE Version SET VersionID = '1.1', Descripcion = 'Version 1.1' WHERE SetupID = 'CSM';
