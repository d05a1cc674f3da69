-- TransSim database, as shipped with the program.
-- The build turns this file into TransSim.sqlite in the output folder (sqlite3 TransSim.sqlite < TransSim.sql).
-- Column order follows the table adapters' SELECT lists. Units are those Simulation.vb expects:
--   tblSoilType: PERMEABILI saturated hydraulic conductivity Ks [m/s], POROSITY n [-], DENSITY dry bulk density [kg/l],
--                SO residual saturation [-], SF saturation under infiltration [-], FK field capacity [vol. fraction],
--                H water content in the air scenario [vol. fraction], VAN_GENUCH pore-size parameter eta [-] (> 1).
--                Coarse soils: SO, SF, FK, H and VAN_GENUCH from Ks and n by the program's own estimate
--                (SoilPropertiesEvaluation); fine soils, where that estimate leaves its range, set by hand.
--   tblPollutant: MasseMoleculaire [g/mol], Solubility [mg/l], Kh dimensionless (Ca/Cw), Koc [l/kg], Kd [l/kg] (empty here:
--                 the simulation takes Kd from the layers or foc * Koc), HalfLife [d] (typical in groundwater). IDs 1 to 60 without a gap: the
--                 pollutant list's index is ID - 1.
--   tblConcType: IDs are Simulation's ContaminantTypes; tblScenarioType: IDs are the scenario types (0, 1).
--   tblPrecipitation: Precipitation [mm/a]; site 1 stands for a precipitation entered by hand.

PRAGMA foreign_keys = OFF;
BEGIN TRANSACTION;

CREATE TABLE tblSoilType (
    USCS TEXT,
    PERMEABILI DOUBLE,
    POROSITY DOUBLE,
    DENSITY DOUBLE,
    SO DOUBLE,
    SF DOUBLE,
    FK DOUBLE,
    H DOUBLE,
    VAN_GENUCH DOUBLE,
    Description TEXT,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblPollutant (
    ID INTEGER PRIMARY KEY,
    CAS TEXT,
    MasseMoleculaire DOUBLE,
    Francais TEXT,
    Deutsch TEXT,
    Solubility DOUBLE,
    Kh DOUBLE,
    Koc DOUBLE,
    Kd DOUBLE,
    HalfLife DOUBLE
);

CREATE TABLE tblPollutantName (
    english TEXT,
    deutsch TEXT,
    francais TEXT,
    italiano TEXT,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblConcType (
    ID INTEGER PRIMARY KEY,
    ConcType TEXT
);

CREATE TABLE tblScenarioType (
    ID INTEGER PRIMARY KEY,
    SceTypeName TEXT
);

CREATE TABLE tblPrecipitation (
    ID INTEGER PRIMARY KEY,
    Postcode VARCHAR(4),
    Municipality VARCHAR(255),
    Site VARCHAR(255),
    Precipitation VARCHAR(4)
);

CREATE TABLE tblModel (
    ModelName TEXT NOT NULL,
    ModelDescription TEXT,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblLayer (
    IDModel INTEGER NOT NULL,
    LayerDepth DOUBLE NOT NULL,
    LayerFoc DOUBLE,
    LayerKd DOUBLE,
    LayerK DOUBLE,
    IDSoilType INTEGER NOT NULL,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblGroundwater (
    IDSoilType INTEGER NOT NULL,
    GWI DOUBLE,
    GWFoc DOUBLE,
    GWKd DOUBLE,
    GWMixZone DOUBLE,
    GWWk DOUBLE,
    ID INTEGER PRIMARY KEY,
    GWv DOUBLE
);

CREATE TABLE tblContamination (
    ContPrecipitation DOUBLE,
    ContArea DOUBLE,
    IDPollutant INTEGER,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblContaminationLayers (
    IDModel INTEGER NOT NULL,
    ContFrom DOUBLE NOT NULL,
    ContTo DOUBLE NOT NULL,
    ContConcValue DOUBLE NOT NULL,
    IDConcType INTEGER NOT NULL,
    ID INTEGER PRIMARY KEY
);

CREATE TABLE tblScenario (
    ScePrecipitaton DOUBLE,
    SceInfiltration DOUBLE,
    SceTime DOUBLE,
    SceXobs DOUBLE,
    SceYobs DOUBLE,
    SceZobs DOUBLE,
    ScePrecision BOOLEAN,
    ScePreferentialFlux BOOLEAN,
    ScePFInfiltration DOUBLE,
    ScePFSoil DOUBLE,
    ScePFLayerName TEXT,
    ScePFFluxFoc DOUBLE,
    ScePFFluxKd DOUBLE,
    SceDiffusionUpwards BOOLEAN,
    SceName TEXT,
    IDSceType INTEGER,
    ID INTEGER PRIMARY KEY,
    Site INTEGER
);
-- Soil types (USCS). The example models use IDs 1, 2, 3, 9 and 11.
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('GW', 0.005, 0.3, 1.86, 0.051, 0.147, 0.06, 0.046, 2.7, 'Kies, gut abgestuft / gravier bien gradué', 1);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('GP', 0.01, 0.35, 1.72, 0.044, 0.09, 0.07, 0.054, 2.7, 'Kies, schlecht abgestuft / gravier mal gradué', 2);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('GM', 5e-06, 0.25, 1.99, 0.235, 0.717, 0.237, 0.183, 1.731, 'Kies, siltig / gravier silteux', 3);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('GC', 1e-07, 0.25, 1.99, 0.35, 0.95, 0.2, 0.15, 1.25, 'Kies, tonig / gravier argileux', 4);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('SW', 0.0001, 0.33, 1.78, 0.121, 0.47, 0.218, 0.168, 2.7, 'Sand, gut abgestuft / sable bien gradué', 5);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('SP', 0.0005, 0.38, 1.64, 0.085, 0.337, 0.147, 0.113, 2.7, 'Sand, schlecht abgestuft / sable mal gradué', 6);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('SM', 1e-06, 0.35, 1.72, 0.334, 0.85, 0.332, 0.256, 1.2, 'Sand, siltig / sable silteux', 7);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('SC', 5e-08, 0.35, 1.72, 0.35, 0.95, 0.28, 0.22, 1.2, 'Sand, tonig / sable argileux', 8);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('ML', 5e-07, 0.4, 1.59, 0.389, 0.907, 0.38, 0.292, 1.09, 'Silt, leicht plastisch / silt peu plastique', 9);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('CL', 1e-08, 0.42, 1.54, 0.45, 0.98, 0.36, 0.28, 1.15, 'Ton, leicht plastisch / argile peu plastique', 10);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('OL', 1e-07, 0.45, 1.4, 0.4, 0.97, 0.38, 0.29, 1.2, 'Organischer Silt / silt organique', 11);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('MH', 1e-08, 0.5, 1.33, 0.45, 0.98, 0.42, 0.32, 1.15, 'Silt, ausgeprägt plastisch / silt très plastique', 12);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('CH', 1e-10, 0.5, 1.33, 0.55, 1, 0.46, 0.35, 1.1, 'Ton, ausgeprägt plastisch / argile très plastique', 13);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('OH', 1e-09, 0.55, 1.2, 0.5, 0.99, 0.48, 0.37, 1.12, 'Organischer Ton / argile organique', 14);
INSERT INTO tblSoilType (USCS, PERMEABILI, POROSITY, DENSITY, SO, SF, FK, H, VAN_GENUCH, Description, ID) VALUES ('Pt', 1e-06, 0.8, 0.3, 0.334, 0.85, 0.422, 0.325, 1.2, 'Torf / tourbe', 15);

-- Built-in pollutants 1 to 60 (frmDatabase keeps IDs up to 60 read-only).
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (1, '75-09-2', 84.93, 'Dichlorométhane', 'Dichlormethan', 13000, 0.0898, 11.7, NULL, 56);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (2, '67-66-3', 119.38, 'Trichlorométhane (chloroforme)', 'Trichlormethan (Chloroform)', 7920, 0.15, 39.8, NULL, 1800);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (3, '56-23-5', 153.82, 'Tétrachlorométhane', 'Tetrachlormethan', 793, 1.25, 174, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (4, '75-00-3', 64.51, 'Chloroéthane', 'Chlorethan', 5700, 0.36, 15, NULL, 28);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (5, '75-34-3', 98.96, '1,1-Dichloroéthane', '1,1-Dichlorethan', 5060, 0.23, 31.6, NULL, 154);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (6, '107-06-2', 98.96, '1,2-Dichloroéthane', '1,2-Dichlorethan', 8520, 0.0401, 17.4, NULL, 180);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (7, '71-55-6', 133.4, '1,1,1-Trichloroéthane', '1,1,1-Trichlorethan', 1330, 0.705, 110, NULL, 273);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (8, '79-00-5', 133.4, '1,1,2-Trichloroéthane', '1,1,2-Trichlorethan', 4420, 0.0374, 50.1, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (9, '79-34-5', 167.85, '1,1,2,2-Tétrachloroéthane', '1,1,2,2-Tetrachlorethan', 2970, 0.0141, 93.3, NULL, 45);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (10, '75-01-4', 62.5, 'Chlorure de vinyle', 'Vinylchlorid', 2760, 1.11, 18.6, NULL, 2875);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (11, '75-35-4', 96.94, '1,1-Dichloroéthylène', '1,1-Dichlorethen', 2250, 1.07, 58.9, NULL, 132);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (12, '156-59-2', 96.94, 'cis-1,2-Dichloroéthylène', 'cis-1,2-Dichlorethen', 3500, 0.167, 35.5, NULL, 2875);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (13, '156-60-5', 96.94, 'trans-1,2-Dichloroéthylène', 'trans-1,2-Dichlorethen', 6300, 0.385, 52.5, NULL, 2875);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (14, '79-01-6', 131.39, 'Trichloroéthylène (Tri)', 'Trichlorethen (Tri)', 1100, 0.422, 94.3, NULL, 1653);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (15, '78-87-5', 112.99, '1,2-Dichloropropane', '1,2-Dichlorpropan', 2800, 0.115, 43.7, NULL, 1296);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (16, '127-18-4', 165.83, 'Tétrachloroéthylène (Per)', 'Tetrachlorethen (Per)', 200, 0.754, 155, NULL, 720);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (17, '71-43-2', 78.11, 'Benzène', 'Benzol', 1750, 0.228, 58.9, NULL, 730);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (18, '108-88-3', 92.14, 'Toluène', 'Toluol', 526, 0.272, 182, NULL, 28);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (19, '100-41-4', 106.17, 'Éthylbenzène', 'Ethylbenzol', 169, 0.323, 363, NULL, 228);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (20, '95-47-6', 106.17, 'o-Xylène', 'o-Xylol', 178, 0.213, 363, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (21, '108-38-3', 106.17, 'm-Xylène', 'm-Xylol', 161, 0.301, 407, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (22, '108-90-7', 112.56, 'Chlorobenzène', 'Chlorbenzol', 472, 0.152, 219, NULL, 300);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (23, '95-50-1', 147, '1,2-Dichlorobenzène', '1,2-Dichlorbenzol', 156, 0.0779, 617, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (24, '106-46-7', 147, '1,4-Dichlorobenzène', '1,4-Dichlorbenzol', 73.8, 0.0996, 617, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (25, '120-82-1', 181.45, '1,2,4-Trichlorobenzène', '1,2,4-Trichlorbenzol', 300, 0.0582, 1780, NULL, 360);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (26, '106-42-3', 106.17, 'p-Xylène', 'p-Xylol', 185, 0.314, 389, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (27, '100-42-5', 104.15, 'Styrène', 'Styrol', 310, 0.113, 776, NULL, 210);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (28, '1634-04-4', 88.15, 'Méthyl-tert-butyléther (MTBE)', 'Methyl-tert-butylether (MTBE)', 51000, 0.024, 11, NULL, 360);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (29, '91-20-3', 128.17, 'Naphtalène', 'Naphthalin', 31, 0.0198, 2000, NULL, 258);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (30, '83-32-9', 154.21, 'Acénaphtène', 'Acenaphthen', 4.24, 0.00636, 7080, NULL, 204);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (31, '86-73-7', 166.22, 'Fluorène', 'Fluoren', 1.98, 0.00261, 13800, NULL, 120);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (32, '85-01-8', 178.23, 'Phénanthrène', 'Phenanthren', 1.15, 0.00173, 14000, NULL, 400);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (33, '120-12-7', 178.23, 'Anthracène', 'Anthracen', 0.0434, 0.00267, 29500, NULL, 920);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (34, '206-44-0', 202.26, 'Fluoranthène', 'Fluoranthen', 0.206, 0.00066, 107000, NULL, 880);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (35, '129-00-0', 202.26, 'Pyrène', 'Pyren', 0.135, 0.00045, 67900, NULL, 3800);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (36, '56-55-3', 228.29, 'Benzo[a]anthracène', 'Benz[a]anthracen', 0.0094, 0.000137, 358000, NULL, 1360);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (37, '218-01-9', 228.29, 'Chrysène', 'Chrysen', 0.0016, 0.00388, 398000, NULL, 2000);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (38, '205-99-2', 252.32, 'Benzo[b]fluoranthène', 'Benzo[b]fluoranthen', 0.0015, 0.00455, 1230000, NULL, 1220);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (39, '207-08-9', 252.32, 'Benzo[k]fluoranthène', 'Benzo[k]fluoranthen', 0.0008, 3.4e-05, 1230000, NULL, 4280);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (40, '50-32-8', 252.32, 'Benzo[a]pyrène', 'Benzo[a]pyren', 0.00162, 4.63e-05, 1020000, NULL, 1060);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (41, '53-70-3', 278.35, 'Dibenzo[a,h]anthracène', 'Dibenz[a,h]anthracen', 0.00249, 6.03e-07, 3800000, NULL, 1880);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (42, '193-39-5', 276.34, 'Indéno[1,2,3-cd]pyrène', 'Indeno[1,2,3-cd]pyren', 2.2e-05, 6.56e-05, 3470000, NULL, 1460);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (43, '108-95-2', 94.11, 'Phénol', 'Phenol', 82800, 1.63e-05, 28.8, NULL, 7);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (44, '95-57-8', 128.56, '2-Chlorophénol', '2-Chlorphenol', 22000, 0.016, 388, NULL, 180);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (45, '120-83-2', 163, '2,4-Dichlorophénol', '2,4-Dichlorphenol', 4500, 0.00013, 159, NULL, 180);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (46, '88-06-2', 197.45, '2,4,6-Trichlorophénol', '2,4,6-Trichlorphenol', 800, 0.000319, 381, NULL, 180);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (47, '87-86-5', 266.34, 'Pentachlorophénol (PCP)', 'Pentachlorphenol (PCP)', 1950, 1e-06, 592, NULL, 1380);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (48, '98-95-3', 123.11, 'Nitrobenzène', 'Nitrobenzol', 2090, 0.000984, 64.6, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (49, '121-14-2', 182.14, '2,4-Dinitrotoluène', '2,4-Dinitrotoluol', 270, 3.8e-06, 95.5, NULL, 365);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (50, '118-74-1', 284.78, 'Hexachlorobenzène', 'Hexachlorbenzol', 0.005, 0.0541, 80000, NULL, 4200);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (51, '87-68-3', 260.76, 'Hexachlorobutadiène', 'Hexachlorbutadien', 3.23, 0.334, 53700, NULL, 360);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (52, '67-72-1', 236.74, 'Hexachloroéthane', 'Hexachlorethan', 50, 0.159, 1780, NULL, 360);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (53, '58-89-9', 290.83, 'Lindane (gamma-HCH)', 'Lindan (gamma-HCH)', 6.8, 0.000574, 1070, NULL, 1100);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (54, '50-29-3', 354.49, 'DDT', 'DDT', 0.025, 0.000332, 2630000, NULL, 5700);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (55, '60-57-1', 380.91, 'Dieldrine', 'Dieldrin', 0.195, 0.000619, 25500, NULL, 2160);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (56, '1912-24-9', 215.68, 'Atrazine', 'Atrazin', 33, 9.7e-08, 100, NULL, 300);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (57, '122-34-9', 201.66, 'Simazine', 'Simazin', 6.2, 3.8e-08, 130, NULL, 150);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (58, '330-54-1', 233.09, 'Diuron', 'Diuron', 42, 2.1e-08, 480, NULL, 370);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (59, '84-74-2', 278.34, 'Phtalate de dibutyle', 'Dibutylphthalat', 11.2, 3.85e-08, 1570, NULL, 23);
INSERT INTO tblPollutant (ID, CAS, MasseMoleculaire, Francais, Deutsch, Solubility, Kh, Koc, Kd, HalfLife) VALUES (60, '117-81-7', 390.56, 'Phtalate de di(2-éthylhexyle) (DEHP)', 'Di(2-ethylhexyl)phthalat (DEHP)', 0.34, 4.18e-06, 15100000, NULL, 390);

-- The pollutants' names in the languages of tblPollutantName.
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Dichloromethane', 'Dichlormethan', 'Dichlorométhane', NULL, 1);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Chloroform', 'Trichlormethan (Chloroform)', 'Trichlorométhane (chloroforme)', NULL, 2);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Carbon tetrachloride', 'Tetrachlormethan', 'Tétrachlorométhane', NULL, 3);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Chloroethane', 'Chlorethan', 'Chloroéthane', NULL, 4);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,1-Dichloroethane', '1,1-Dichlorethan', '1,1-Dichloroéthane', NULL, 5);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,2-Dichloroethane', '1,2-Dichlorethan', '1,2-Dichloroéthane', NULL, 6);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,1,1-Trichloroethane', '1,1,1-Trichlorethan', '1,1,1-Trichloroéthane', NULL, 7);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,1,2-Trichloroethane', '1,1,2-Trichlorethan', '1,1,2-Trichloroéthane', NULL, 8);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,1,2,2-Tetrachloroethane', '1,1,2,2-Tetrachlorethan', '1,1,2,2-Tétrachloroéthane', NULL, 9);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Vinyl chloride', 'Vinylchlorid', 'Chlorure de vinyle', NULL, 10);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,1-Dichloroethene', '1,1-Dichlorethen', '1,1-Dichloroéthylène', NULL, 11);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('cis-1,2-Dichloroethene', 'cis-1,2-Dichlorethen', 'cis-1,2-Dichloroéthylène', NULL, 12);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('trans-1,2-Dichloroethene', 'trans-1,2-Dichlorethen', 'trans-1,2-Dichloroéthylène', NULL, 13);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Trichloroethene', 'Trichlorethen (Tri)', 'Trichloroéthylène (Tri)', NULL, 14);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,2-Dichloropropane', '1,2-Dichlorpropan', '1,2-Dichloropropane', NULL, 15);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Tetrachloroethene', 'Tetrachlorethen (Per)', 'Tétrachloroéthylène (Per)', NULL, 16);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Benzene', 'Benzol', 'Benzène', NULL, 17);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Toluene', 'Toluol', 'Toluène', NULL, 18);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Ethylbenzene', 'Ethylbenzol', 'Éthylbenzène', NULL, 19);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('o-Xylene', 'o-Xylol', 'o-Xylène', NULL, 20);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('m-Xylene', 'm-Xylol', 'm-Xylène', NULL, 21);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Chlorobenzene', 'Chlorbenzol', 'Chlorobenzène', NULL, 22);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,2-Dichlorobenzene', '1,2-Dichlorbenzol', '1,2-Dichlorobenzène', NULL, 23);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,4-Dichlorobenzene', '1,4-Dichlorbenzol', '1,4-Dichlorobenzène', NULL, 24);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('1,2,4-Trichlorobenzene', '1,2,4-Trichlorbenzol', '1,2,4-Trichlorobenzène', NULL, 25);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('p-Xylene', 'p-Xylol', 'p-Xylène', NULL, 26);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Styrene', 'Styrol', 'Styrène', NULL, 27);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Methyl tert-butyl ether (MTBE)', 'Methyl-tert-butylether (MTBE)', 'Méthyl-tert-butyléther (MTBE)', NULL, 28);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Naphthalene', 'Naphthalin', 'Naphtalène', NULL, 29);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Acenaphthene', 'Acenaphthen', 'Acénaphtène', NULL, 30);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Fluorene', 'Fluoren', 'Fluorène', NULL, 31);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Phenanthrene', 'Phenanthren', 'Phénanthrène', NULL, 32);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Anthracene', 'Anthracen', 'Anthracène', NULL, 33);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Fluoranthene', 'Fluoranthen', 'Fluoranthène', NULL, 34);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Pyrene', 'Pyren', 'Pyrène', NULL, 35);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Benz[a]anthracene', 'Benz[a]anthracen', 'Benzo[a]anthracène', NULL, 36);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Chrysene', 'Chrysen', 'Chrysène', NULL, 37);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Benzo[b]fluoranthene', 'Benzo[b]fluoranthen', 'Benzo[b]fluoranthène', NULL, 38);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Benzo[k]fluoranthene', 'Benzo[k]fluoranthen', 'Benzo[k]fluoranthène', NULL, 39);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Benzo[a]pyrene', 'Benzo[a]pyren', 'Benzo[a]pyrène', NULL, 40);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Dibenz[a,h]anthracene', 'Dibenz[a,h]anthracen', 'Dibenzo[a,h]anthracène', NULL, 41);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Indeno[1,2,3-cd]pyrene', 'Indeno[1,2,3-cd]pyren', 'Indéno[1,2,3-cd]pyrène', NULL, 42);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Phenol', 'Phenol', 'Phénol', NULL, 43);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('2-Chlorophenol', '2-Chlorphenol', '2-Chlorophénol', NULL, 44);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('2,4-Dichlorophenol', '2,4-Dichlorphenol', '2,4-Dichlorophénol', NULL, 45);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('2,4,6-Trichlorophenol', '2,4,6-Trichlorphenol', '2,4,6-Trichlorophénol', NULL, 46);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Pentachlorophenol (PCP)', 'Pentachlorphenol (PCP)', 'Pentachlorophénol (PCP)', NULL, 47);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Nitrobenzene', 'Nitrobenzol', 'Nitrobenzène', NULL, 48);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('2,4-Dinitrotoluene', '2,4-Dinitrotoluol', '2,4-Dinitrotoluène', NULL, 49);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Hexachlorobenzene', 'Hexachlorbenzol', 'Hexachlorobenzène', NULL, 50);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Hexachlorobutadiene', 'Hexachlorbutadien', 'Hexachlorobutadiène', NULL, 51);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Hexachloroethane', 'Hexachlorethan', 'Hexachloroéthane', NULL, 52);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Lindane (gamma-HCH)', 'Lindan (gamma-HCH)', 'Lindane (gamma-HCH)', NULL, 53);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('DDT', 'DDT', 'DDT', NULL, 54);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Dieldrin', 'Dieldrin', 'Dieldrine', NULL, 55);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Atrazine', 'Atrazin', 'Atrazine', NULL, 56);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Simazine', 'Simazin', 'Simazine', NULL, 57);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Diuron', 'Diuron', 'Diuron', NULL, 58);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Dibutyl phthalate', 'Dibutylphthalat', 'Phtalate de dibutyle', NULL, 59);
INSERT INTO tblPollutantName (english, deutsch, francais, italiano, ID) VALUES ('Bis(2-ethylhexyl) phthalate (DEHP)', 'Di(2-ethylhexyl)phthalat (DEHP)', 'Phtalate de di(2-éthylhexyle) (DEHP)', NULL, 60);

-- Concentration types (Simulation's ContaminantTypes) and scenario types; the lists show this one text in both languages.
INSERT INTO tblConcType (ID, ConcType) VALUES (0, 'Gesamtgehalt / teneur totale');
INSERT INTO tblConcType (ID, ConcType) VALUES (1, 'sorbiert / sorbé');
INSERT INTO tblConcType (ID, ConcType) VALUES (2, 'Wasser / eau');
INSERT INTO tblConcType (ID, ConcType) VALUES (3, 'Luft / air');

INSERT INTO tblScenarioType (ID, SceTypeName) VALUES (0, 'Versickerung / infiltration');
INSERT INTO tblScenarioType (ID, SceTypeName) VALUES (1, 'Diffusion / diffusion');

-- Precipitation sites: approximate mean yearly precipitation at Swiss weather stations [mm/a].
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (1, '', 'Eigene Eingabe / saisie libre', '', '');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (2, '8044', 'Zürich', 'Fluntern', '1134');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (3, '3052', 'Zollikofen', 'Bern/Zollikofen', '1059');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (4, '4102', 'Binningen', 'Basel/Binningen', '842');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (5, '1216', 'Meyrin', 'Genève/Cointrin', '1005');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (6, '1009', 'Pully', 'Pully', '1154');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (7, '6003', 'Luzern', 'Luzern', '1171');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (8, '6900', 'Lugano', 'Lugano', '1559');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (9, '1950', 'Sion', 'Sion', '603');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (10, '9000', 'St. Gallen', 'St. Gallen', '1263');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (11, '2000', 'Neuchâtel', 'Neuchâtel', '975');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (12, '7000', 'Chur', 'Chur', '849');
INSERT INTO tblPrecipitation (ID, Postcode, Municipality, Site, Precipitation) VALUES (13, '7270', 'Davos', 'Davos', '1022');

-- Example models 41 and 42, as 'restore example models' (frmMain) writes them. Own models start at ID 43.
INSERT INTO tblModel (ModelName, ModelDescription, ID) VALUES ('1: Per', 'Deutsch: Per-Belastung an einem Textilreinigungs-Standort
     Per ist durch Betonboden des Gebäudes in den Untergrund verlagert worden.
     Grundwasser-Fliessgeschwindigkeit: 1.44 m/d
     Szenario: Ausbreitung via Diffusion
Français: Pollution au Per sur un site de nettoyage chimique
     Du Per a pénétré dans le sous-sol après avoir traversé le radier du bâtiment.
     Vitesse d''écoulement des eaux souterraines: 1.44 m/j
     Scénario: dissémination par diffusion', 41);
INSERT INTO tblModel (ModelName, ModelDescription, ID) VALUES ('2: CB', 'Deutsch: Chlorbenzol-Unfall an einem Chemie-Standort
     zusätzliche Kontamination mit 1,4-Dichlorbenzol 
     Belastung versiegelt, Belag brüchig; 
     Infiltration via Gleisanlagen zu erwarten

Français: Pollution au chlorobenzène sur un site chimique 
     Contamination additionnelle par du 1,4-dichlorobenzène
     Périmètre pollué revêtu d’asphalte, parfois fissuré
     Infiltration possible à travers la voie ferrée', 42);

INSERT INTO tblGroundwater (IDSoilType, GWI, GWFoc, GWKd, GWMixZone, GWWk, ID, GWv) VALUES (1, 0.001, 0.001, 0.0, 5.0, 0.0, 41, 1.44);
INSERT INTO tblGroundwater (IDSoilType, GWI, GWFoc, GWKd, GWMixZone, GWWk, ID, GWv) VALUES (1, 0.00201, 0.001, 0.0, 5.0, 0.0, 42, 2.9);

INSERT INTO tblContamination (ContPrecipitation, ContArea, IDPollutant, ID) VALUES (0.0, 160.0, 16, 41);
INSERT INTO tblContamination (ContPrecipitation, ContArea, IDPollutant, ID) VALUES (0.0, 200.0, 22, 42);

INSERT INTO tblScenario (ScePrecipitaton, SceInfiltration, SceTime, SceXobs, SceYobs, SceZobs, ScePrecision, ScePreferentialFlux, ScePFInfiltration, ScePFSoil, ScePFLayerName, ScePFFluxFoc, ScePFFluxKd, SceDiffusionUpwards, SceName, IDSceType, ID, Site)
    VALUES (1200.0, 0.5, 20.0, 20.0, 0.0, 2.5, 0, 0, 0.0, 0.0, '1', 0.0, 0.0, 0, '', 1, 41, 1);
INSERT INTO tblScenario (ScePrecipitaton, SceInfiltration, SceTime, SceXobs, SceYobs, SceZobs, ScePrecision, ScePreferentialFlux, ScePFInfiltration, ScePFSoil, ScePFLayerName, ScePFFluxFoc, ScePFFluxKd, SceDiffusionUpwards, SceName, IDSceType, ID, Site)
    VALUES (1200.0, 0.2, 100.0, 25.0, 0.0, 2.5, 0, 0, 0.0, 0.0, '1', 0.0, 0.0, 0, '', 0, 42, 1);

INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (42, 2, 0.008, 0, 0, 9, 1);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (42, 3, 0.006, 0, 0, 9, 2);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (42, 6, 0.004, 0, 0, 3, 3);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (42, 8, 0.002, 0, 0, 3, 4);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (42, 12, 0.002, 0, 0, 2, 5);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (41, 1, 0.005, 0, 0, 11, 6);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (41, 3, 0.002, 0, 0, 11, 7);
INSERT INTO tblLayer (IDModel, LayerDepth, LayerFoc, LayerKd, LayerK, IDSoilType, ID) VALUES (41, 6, 0.001, 0, 0, 3, 8);

INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (42, 1, 1.5, 400, 0, 1);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (42, 1.5, 2, 350, 0, 2);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (42, 2, 3, 220, 0, 3);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (42, 3, 4, 40, 0, 4);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (42, 4, 5.5, 20, 0, 5);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (41, 0, 0.5, 20, 0, 6);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (41, 0.5, 1, 5, 0, 7);
INSERT INTO tblContaminationLayers (IDModel, ContFrom, ContTo, ContConcValue, IDConcType, ID) VALUES (41, 1, 2, 0.8, 0, 8);

COMMIT;
