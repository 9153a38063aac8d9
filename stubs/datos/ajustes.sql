-- Sample settings for the small databases beside the .exe (Cal.mdb, BBDD/Informes.accdb, basedatos.mdb).
INSERT INTO ini VALUES ('C', 'P1');
INSERT INTO Directorios VALUES ('C', 'P1');
INSERT INTO datosg VALUES ('C', 'P1');
INSERT INTO Configuracion VALUES ('C', 'P1', NULL);
