-- Product catalogue: the build makes Database/DbSbCatalogo.dat from this text.
-- The reference rows are the ones the program needs (languages, price list, orientations, pipes);
-- the strips "DS 600" and "DS 900", the unit heater "AE 25" and the accessory categories with their
-- accessories are samples with plausible data.
CREATE TABLE Info (Versione INTEGER);
INSERT INTO Info (Versione) VALUES (1);

CREATE TABLE Lingue (ID INTEGER PRIMARY KEY AUTOINCREMENT, Code TEXT, Descr TEXT, [order] INTEGER);
INSERT INTO Lingue (Code, Descr, [order]) VALUES ('it', 'Italiano', 1), ('en', 'English', 2), ('fr', 'Français', 3);

CREATE TABLE Listini (ID INTEGER PRIMARY KEY AUTOINCREMENT, Code TEXT, Descr TEXT, [order] INTEGER, updateDate TEXT);
INSERT INTO Listini (Code, Descr, [order], updateDate) VALUES ('it', 'Listino Italia', 1, '01/01/2026');

CREATE TABLE Prodotti (
    IDProd INTEGER PRIMARY KEY AUTOINCREMENT,
    id INTEGER, Model TEXT, version TEXT, tube_number TEXT, Category TEXT, GruppoDatiTecnici INTEGER,
    description_it TEXT, description_en TEXT, description_fr TEXT, price_it DOUBLE);
INSERT INTO Prodotti (id, Model, version, tube_number, Category, GruppoDatiTecnici, description_it, description_en, description_fr, price_it) VALUES
    (1, 'DS 600', '1', '4', 'PR', 1, 'Termostriscia radiante 600 mm, 4 tubi', 'Radiant strip 600 mm, 4 tubes', 'Panneau rayonnant 600 mm, 4 tubes', 50),
    (2, 'AE 25', '1', '0', 'BA', 2, 'Aerotermo 25 kW', 'Unit heater 25 kW', 'Aérotherme 25 kW', 1200),
    (3, 'DS 900', '1', '6', 'PR', 3, 'Termostriscia radiante 900 mm, 6 tubi', 'Radiant strip 900 mm, 6 tubes', 'Panneau rayonnant 900 mm, 6 tubes', 70);

-- Strip technical data: output per metre C1*dT^N1 (W/m), line drop Kdp*G^Espdp/10 (daPa/m),
-- water per metre of strip and per collector (litres); one row per execution and pipe diameter.
CREATE TABLE DatiTecniciDS (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    GruppoDatiTecnici INTEGER, Esecuzione INTEGER, DiamTubi INTEGER, Ntubi INTEGER,
    Larghezza DOUBLE, C1 DOUBLE, C2 DOUBLE, N1 DOUBLE, N2 DOUBLE, PassoTubi DOUBLE,
    KdpCollB DOUBLE, KdpCollD DOUBLE, Espdp DOUBLE, ContH2O DOUBLE, ContH2O_Coll DOUBLE);
INSERT INTO DatiTecniciDS (GruppoDatiTecnici, Esecuzione, DiamTubi, Ntubi, Larghezza, C1, C2, N1, N2, PassoTubi, KdpCollB, KdpCollD, Espdp, ContH2O, ContH2O_Coll) VALUES
    (1, 1, 18, 4, 0.6, 1.95, 1.95, 1.25, 1.25, 0.15, 0.00066, 0.00070, 1.75, 0.80, 1.2),
    (1, 2, 18, 4, 0.6, 1.90, 1.90, 1.25, 1.25, 0.15, 0.00066, 0.00070, 1.75, 0.80, 1.2),
    (1, 1, 28, 4, 0.6, 2.10, 2.10, 1.25, 1.25, 0.15, 0.00012, 0.00013, 1.75, 1.96, 2.5),
    (1, 2, 28, 4, 0.6, 2.05, 2.05, 1.25, 1.25, 0.15, 0.00012, 0.00013, 1.75, 1.96, 2.5),
    (3, 1, 18, 6, 0.9, 2.90, 2.90, 1.25, 1.25, 0.15, 0.00032, 0.00034, 1.75, 1.20, 1.8),
    (3, 2, 18, 6, 0.9, 2.85, 2.85, 1.25, 1.25, 0.15, 0.00032, 0.00034, 1.75, 1.20, 1.8),
    (3, 1, 28, 6, 0.9, 3.10, 3.10, 1.25, 1.25, 0.15, 0.00006, 0.00006, 1.75, 2.94, 3.8),
    (3, 2, 28, 6, 0.9, 3.05, 3.05, 1.25, 1.25, 0.15, 0.00006, 0.00006, 1.75, 2.94, 3.8);

-- Unit-heater technical data: output ResaAcqua (W) at 62.5 K mean water to room, ResaVapore at
-- 105 K; coil drop Kae*Portata^Esp (daPa, kg/h). One row per coil (1 copper, 2 steel) and poles.
CREATE TABLE DatiTecniciAero (
    IDDatiArch INTEGER PRIMARY KEY AUTOINCREMENT,
    GruppoDatiTecnici INTEGER, Batteria INTEGER, Poli INTEGER,
    AreaLancioVerticale DOUBLE, LancioVerticale DOUBLE, LancioOrizzontale DOUBLE, PortataAria DOUBLE, LivelloSonoro DOUBLE,
    ResaAcqua DOUBLE, ResaAcqua1 DOUBLE, ResaVapore DOUBLE, Kae DOUBLE, Esp DOUBLE, ContenutoAcqua DOUBLE,
    HMinPorta DOUBLE, HMaxPorta DOUBLE, LMaxPorta DOUBLE, Classe TEXT, Grandezza INTEGER, Rango INTEGER, Velocita INTEGER, TAcqua DOUBLE);
INSERT INTO DatiTecniciAero (GruppoDatiTecnici, Batteria, Poli, AreaLancioVerticale, LancioVerticale, LancioOrizzontale, PortataAria, LivelloSonoro, ResaAcqua, ResaAcqua1, ResaVapore, Kae, Esp, ContenutoAcqua, HMinPorta, HMaxPorta, LMaxPorta, Classe, Grandezza, Rango, Velocita, TAcqua) VALUES
    (2, 1, 6, 40, 8, 20, 3500, 52, 25000, 21500, 38000, 0.00088, 1.85, 3.2, 0, 0, 0, 'A', 25, 1, 1, 90),
    (2, 1, 8, 32, 7, 16, 2600, 46, 21000, 18000, 32000, 0.00088, 1.85, 3.2, 0, 0, 0, 'A', 25, 1, 2, 90),
    (2, 2, 6, 40, 8, 20, 3500, 52, 23500, 20200, 36000, 0.00095, 1.85, 3.6, 0, 0, 0, 'A', 25, 1, 1, 90),
    (2, 2, 8, 32, 7, 16, 2600, 46, 19800, 17000, 30000, 0.00095, 1.85, 3.6, 0, 0, 0, 'A', 25, 1, 2, 90);

-- Pipes: group 1 is medium-series steel tube (drop formula 2), diameters in mm.
CREATE TABLE Tubazioni (
    IDTubazione INTEGER PRIMARY KEY AUTOINCREMENT,
    Gruppo INTEGER, NumFormulaDp INTEGER,
    Descrizione_it TEXT, Descrizione_en TEXT, Descrizione_fr TEXT, Uso_it TEXT, Uso_en TEXT, Uso_fr TEXT,
    Rugosita DOUBLE, MassaVol DOUBLE, DNom TEXT, DExt DOUBLE, DInt DOUBLE);
INSERT INTO Tubazioni (Gruppo, NumFormulaDp, Descrizione_it, Descrizione_en, Descrizione_fr, Uso_it, Uso_en, Uso_fr, Rugosita, MassaVol, DNom, DExt, DInt) VALUES
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN15', 21.3, 16.1),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN20', 26.9, 21.7),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN25', 33.7, 27.3),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN32', 42.4, 36.0),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN40', 48.3, 41.9),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN50', 60.3, 53.1),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN65', 76.1, 68.9),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN80', 88.9, 80.9),
    (1, 2, 'Acciaio serie media', 'Steel, medium series', 'Acier série moyenne', 'Riscaldamento', 'Heating', 'Chauffage', 0.05, 7850, 'DN100', 114.3, 105.3);

-- Orientations: Valore is eOrientamentoTermostriscia; LarghezzaZona names the zone side the lines
-- are spread across.
CREATE TABLE OrientamentoTermostrisce (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    Descrizione_it TEXT, Descrizione_en TEXT, Descrizione_fr TEXT,
    LunghezzaZona TEXT, LarghezzaZona TEXT, Orientamento INTEGER, Verso INTEGER, Valore INTEGER);
INSERT INTO OrientamentoTermostrisce (Descrizione_it, Descrizione_en, Descrizione_fr, LunghezzaZona, LarghezzaZona, Orientamento, Verso, Valore) VALUES
    ('Orizzontale, attacchi a sinistra', 'Horizontal, connections on the left', 'Horizontal, raccords à gauche', 'Lunghezza', 'Larghezza', 0, 0, 0),
    ('Orizzontale, attacchi a destra', 'Horizontal, connections on the right', 'Horizontal, raccords à droite', 'Lunghezza', 'Larghezza', 0, 1, 1),
    ('Verticale, attacchi in alto', 'Vertical, connections at the top', 'Vertical, raccords en haut', 'Larghezza', 'Lunghezza', 1, 0, 2),
    ('Verticale, attacchi in basso', 'Vertical, connections at the bottom', 'Vertical, raccords en bas', 'Larghezza', 'Lunghezza', 1, 1, 3);

CREATE TABLE CategorieAccessori (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    description_it TEXT, description_en TEXT, description_fr TEXT, um_it TEXT, um_en TEXT, um_fr TEXT,
    enabled_it INTEGER DEFAULT 1, enabled_en INTEGER DEFAULT 1, enabled_fr INTEGER DEFAULT 1, [order] INTEGER);
INSERT INTO CategorieAccessori (description_it, description_en, description_fr, um_it, um_en, um_fr, [order]) VALUES
    ('Staffe di sospensione', 'Suspension brackets', 'Étriers de suspension', 'pz', 'pcs', 'pcs', 1),
    ('Giunti di collegamento', 'Joint kits', 'Kits de jonction', 'pz', 'pcs', 'pcs', 2),
    ('Testate di chiusura', 'End caps', 'Têtes de fermeture', 'pz', 'pcs', 'pcs', 3),
    ('Isolamento superiore', 'Top insulation', 'Isolation supérieure', 'm', 'm', 'm', 4);

CREATE TABLE Accessori (
    IDAcc INTEGER PRIMARY KEY AUTOINCREMENT,
    id INTEGER, code TEXT, category_id INTEGER, description_it TEXT, description_en TEXT, description_fr TEXT, price_it DOUBLE);
INSERT INTO Accessori (id, code, category_id, description_it, description_en, description_fr, price_it) VALUES
    (1, 'ST 600', 1, 'Staffa di sospensione per DS 600', 'Suspension bracket for DS 600', 'Étrier de suspension pour DS 600', 12.5),
    (2, 'GC 600', 2, 'Giunto di collegamento per DS 600', 'Joint kit for DS 600', 'Kit de jonction pour DS 600', 18),
    (3, 'TC 600', 3, 'Testata di chiusura per DS 600', 'End cap for DS 600', 'Tête de fermeture pour DS 600', 35),
    (4, 'IS 600', 4, 'Isolamento superiore per DS 600', 'Top insulation for DS 600', 'Isolation supérieure pour DS 600', 9);

CREATE TABLE LinkAccProd (IDLink INTEGER PRIMARY KEY AUTOINCREMENT, item_id INTEGER, accessory_id INTEGER);
INSERT INTO LinkAccProd (item_id, accessory_id) VALUES (1, 1), (1, 2), (1, 3), (1, 4);
