-- Sample rows for trying the program: they stand in for a point-of-sale system's own data.
INSERT INTO idiomas VALUES ('cat', 1, NULL);
INSERT INTO Configuracion VALUES ('C', 'P1', NULL);
INSERT INTO Resolucion VALUES (1024, 768);
INSERT INTO colores VALUES ('hijo', -657931), ('barras', -12156236), ('foco', -4144960), ('resalto', -1468806), ('textbox', -1);
INSERT INTO clase VALUES (1, 'Bebidas'), (2, 'Cocina'), (7, 'Interno');
INSERT INTO grupo VALUES (1, 'Refrescos', '', ''), (2, 'Cafés', '', ''), (3, 'Platos', '', '');
INSERT INTO producto VALUES (101, 'Agua mineral', 1, 1, 0, 1.2), (102, 'Cola', 1, 1, 0, 2.0), (103, 'Naranjada', 1, 1, 0, 2.1),
    (201, 'Café solo', 1, 2, 0, 1.3), (202, 'Cortado', 1, 2, 0, 1.5), (301, 'Paella', 2, 3, 0, 12.5),
    (302, 'Tortilla', 2, 3, 0, 6.0), (303, 'Ensalada', 2, 3, 1, 7.0), (901, 'Envase', 7, 3, 0, 0.1);
INSERT INTO salon VALUES (1, 'Comedor', 1, 'Comedor', '', 60, '', '1', 'Comedor', '', 0),
    (2, 'Terraza', 2, 'Terraza', '', 40, '', '2', 'Terraza', '', 0), (3, 'Barra', 3, 'Barra', '', 12, '', '3', 'Barra', '', 1);
INSERT INTO promocion VALUES (1, 102, 2.5, 2, 0);
INSERT INTO listas VALUES (1, 'Invierno', '11/2/2026', '11/1/2026', '2/28/2027', '12:00:00 AM', '11:59:00 PM', 1),
    (2, 'Primavera', '5/2/2026', '6/1/2026', '9/30/2026', '12:00:00 AM', '11:59:00 PM', 1);
INSERT INTO lineas_lista VALUES (101, 'Agua mineral', 1.1, 1, NULL, 1), (102, 'Cola', 1.9, 1, NULL, 1), (301, 'Paella', 11.0, 2, NULL, 1);
INSERT INTO precio_activado VALUES (NULL);
INSERT INTO tiposiva VALUES (1, 10.0), (2, 21.0);
INSERT INTO familias VALUES (1, 'Bebidas', 1, '', '', ''), (2, 'Comidas', 2, '', '', '');
INSERT INTO Catalogo VALUES (1, 'Agua', 1.2, 1.2, 1.2, 1.2, 1, 1, 0), (2, 'Cerveza', 2.2, 2.4, 2.4, 2.4, 2, 1, 0),
    (3, 'Bocadillo', 4.5, 4.8, 4.8, 4.8, 1, 2, 0), (4, 'Pizza', 9.0, 9.5, 9.5, 9.5, 1, 2, 0), (5, 'Antiguo', 1.0, 1.0, 1.0, 1.0, 1, 2, 1);
INSERT INTO Ofertraf VALUES (2, 2.0);
INSERT INTO tiporeserva VALUES ('1', 'LOCAL'), ('0', 'PARA LLEVAR'), ('2', 'RECOGIDA'), ('3', 'PEDIDOS');
INSERT INTO tiposventaprecios VALUES (1, 2, '0.5', 'PARA LLEVAR');
