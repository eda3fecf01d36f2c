-- DCsizing: the program's reference data (units, defaults, fluids, pipes, meters, features and the
-- accessory catalogue). The build makes it the SQLite file Databases/DCsizing.mdb beside the
-- program, opened through the OleDb stand-in (stubs/OleDb.vb). Text columns compare without
-- case, as in Jet; REAL data is declared DOUBLE so it reads back as Double.

-- Unit tables: a value goes into the table's base unit with (value + offset) * factor. Bases:
-- flow ft^3 for volume and lb for mass, with offset the flow category (0 volumetric, 1 mass,
-- 2 standard, 3 normal); timebase sec; temperature K; pressure Pa (offset unused); density
-- kg/m^3; viscosity cP; length in. The lowest keyorder is the form's default.
CREATE TABLE flow (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO flow VALUES (1, 'gal', 0.133680556, 0.0), (2, 'ft^3', 1.0, 0.0), (3, 'm^3', 35.3146667, 0.0),
  (4, 'l', 0.0353146667, 0.0), (5, 'lb', 1.0, 1.0), (6, 'kg', 2.20462262, 1.0), (7, 'SCF', 1.0, 2.0),
  (8, 'Nm^3', 35.3146667, 3.0);
CREATE TABLE timebase (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO timebase VALUES (1, 'min', 60.0, 0.0), (2, 'sec', 1.0, 0.0), (3, 'hr', 3600.0, 0.0), (4, 'day', 86400.0, 0.0);
CREATE TABLE temperature (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO temperature VALUES (1, 'deg F', 0.5555555555555556, 459.67), (2, 'deg C', 1.0, 273.15),
  (3, 'K', 1.0, 0.0), (4, 'Rk', 0.5555555555555556, 0.0);
CREATE TABLE pressure (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO pressure VALUES (1, 'psi', 6894.757293, 0.0), (2, 'bar', 100000.0, 0.0), (3, 'kPa', 1000.0, 0.0),
  (4, 'Pa', 1.0, 0.0), (5, 'atm(std)', 101325.0, 0.0);
CREATE TABLE density (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO density VALUES (1, 'lb/ft^3', 16.01846337, 0.0), (2, 'kg/m^3', 1.0, 0.0), (3, 'g/cm^3', 1000.0, 0.0);
CREATE TABLE viscosity (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO viscosity VALUES (1, 'cP', 1.0, 0.0), (2, 'P', 100.0, 0.0), (3, 'Pa*s', 1000.0, 0.0);
CREATE TABLE length (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO length VALUES (1, 'in', 1.0, 0.0), (2, 'ft', 12.0, 0.0), (3, 'mm', 0.0393700787, 0.0),
  (4, 'cm', 0.393700787, 0.0), (5, 'm', 39.3700787, 0.0), (6, 'km', 39370.0787, 0.0);
CREATE TABLE mass (keyorder INTEGER, abbrv TEXT COLLATE NOCASE PRIMARY KEY, factor DOUBLE, offset DOUBLE);
INSERT INTO mass VALUES (1, 'lb', 1.0, 0.0), (2, 'kg', 2.20462262, 0.0);

-- The options: one row.
CREATE TABLE defaults ([Index] INTEGER PRIMARY KEY,
  OutputDensity TEXT, OutputViscosity TEXT, OutputVelocityLength TEXT, OutputVelocityTime TEXT, OutputPressureDrop TEXT,
  DisplayedDigitsType TEXT, FlowRateDisplayDigitsFormat TEXT, LengthDisplayDigitsFormat TEXT, MassDisplayDigitsFormat TEXT,
  PressureDisplayDigitsFormat TEXT, TemperatureDisplayDigitsFormat TEXT, VolumeDisplayDigitsFormat TEXT,
  AreaDisplayDigitsFormat TEXT, DensityDisplayDigitsFormat TEXT, VelocityDisplayDigitsFormat TEXT,
  ViscosityDisplayDigitsFormat TEXT, UnitlessDisplayDigitsFormat TEXT, PercentageDisplayDigitsFormat TEXT,
  StandConTempValue DOUBLE, StandConTempUnit TEXT, StandConPressValue DOUBLE, StandConPressUnit TEXT,
  NormConTempValue DOUBLE, NormConTempUnit TEXT, NormConPressValue DOUBLE, NormConPressUnit TEXT,
  BaroPressValue DOUBLE, BaroPressUnit TEXT);
INSERT INTO defaults VALUES (1, 'lb/ft^3', 'cP', 'ft', 'sec', 'psi', 'Flow Rate', '#,##0.00', '0.000', '#,##0.00',
  '#,##0.00', '#,##0.0', '#,##0.00', '#,##0.000', '#,##0.0000', '#,##0.00', '#,##0.0000', '#,##0', '0.0',
  60.0, 'deg F', 14.696, 'psi', 0.0, 'deg C', 101325.0, 'Pa', 14.696, 'psi');

-- Gases: Gs = molar mass / air's; Pc psia; Tc deg R; viscosity [cP] = ConstC3 * T[K]^ConstC4 * 1000,
-- fitted to the viscosities at 0 and 100 deg C.
CREATE TABLE RealGas (Name TEXT COLLATE NOCASE PRIMARY KEY, ConstC3 DOUBLE, ConstC4 DOUBLE, Gs DOUBLE, Pc DOUBLE, Tc DOUBLE);
INSERT INTO RealGas VALUES ('Air', 2.4241E-07, 0.7597, 1.0, 549.1, 238.5),
  ('Argon', 2.1408E-07, 0.8175, 1.3792, 705.3, 271.3),
  ('Carbon Dioxide', 7.5108E-08, 0.928, 1.5195, 1069.9, 547.4),
  ('Hydrogen', 1.8041E-07, 0.6846, 0.0696, 188.1, 59.8),
  ('Methane', 1.0386E-07, 0.8194, 0.5539, 667.0, 343.1),
  ('Nitrogen', 2.637E-07, 0.7384, 0.9672, 492.5, 227.2),
  ('Oxygen', 2.579E-07, 0.7683, 1.1048, 731.4, 278.3);

-- Liquids: tc, t1, t2 deg R; pc psia; v1, v2 cP at t1 (20 deg C) and t2 (60 deg C).
CREATE TABLE liquids (Name TEXT COLLATE NOCASE PRIMARY KEY, Tc DOUBLE, Pc DOUBLE, MW DOUBLE, Zc DOUBLE,
  T1 DOUBLE, V1 DOUBLE, T2 DOUBLE, V2 DOUBLE);
INSERT INTO liquids VALUES ('Benzene', 1011.6, 709.8, 78.11, 0.268, 527.67, 0.65, 599.67, 0.39),
  ('Methanol', 922.7, 1174.4, 32.04, 0.224, 527.67, 0.59, 599.67, 0.35),
  ('n-Hexane', 913.7, 438.7, 86.18, 0.266, 527.67, 0.31, 599.67, 0.22),
  ('Toluene', 1065.2, 595.8, 92.14, 0.264, 527.67, 0.59, 599.67, 0.38);

-- Fluids the user adds (the application store keeps a copy with AppIndex).
CREATE TABLE OtherGas ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Gs DOUBLE, Name TEXT COLLATE NOCASE,
  Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE, Z DOUBLE);
INSERT INTO OtherGas (Gs, Name, Viscosity, ViscosityUnit, Z) VALUES (0.588, 'Ammonia', 0.0099, 'cP', 0.989),
  (1.5225, 'Propane', 0.0081, 'cP', 0.983);
CREATE TABLE OtherLiquid ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Density DOUBLE,
  DensityUnit TEXT COLLATE NOCASE, Name TEXT COLLATE NOCASE, Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE);
INSERT INTO OtherLiquid (Density, DensityUnit, Name, Viscosity, ViscosityUnit) VALUES
  (69.49, 'lb/ft^3', 'Ethylene Glycol', 16.1, 'cP'), (78.72, 'lb/ft^3', 'Glycerin', 1412.0, 'cP');
CREATE TABLE LiquifiedGas ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Density DOUBLE,
  DensityUnit TEXT COLLATE NOCASE, Name TEXT COLLATE NOCASE, Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE);
INSERT INTO LiquifiedGas (Density, DensityUnit, Name, Viscosity, ViscosityUnit) VALUES
  (807.0, 'kg/m^3', 'Liquid Nitrogen', 0.158, 'cP'), (1141.0, 'kg/m^3', 'Liquid Oxygen', 0.19, 'cP'),
  (493.0, 'kg/m^3', 'Liquid Propane', 0.098, 'cP');

-- ANSI B36.10 pipe: nominal size, outside diameter, and inside diameter and wall (in) per schedule.
CREATE TABLE PipeSize (KeyOrder INTEGER PRIMARY KEY, NomOD TEXT COLLATE NOCASE, trueOD DOUBLE);
INSERT INTO PipeSize VALUES (1, '1/2', 0.84), (2, '3/4', 1.05), (3, '1', 1.315), (4, '1-1/2', 1.9), (5, '2', 2.375),
  (6, '3', 3.5), (7, '4', 4.5), (8, '6', 6.625), (9, '8', 8.625), (10, '10', 10.75), (11, '12', 12.75);
CREATE TABLE pipeschedule (NominalOD TEXT COLLATE NOCASE, Schedule TEXT COLLATE NOCASE, Diameter DOUBLE,
  WallThickness DOUBLE, PRIMARY KEY (NominalOD, Schedule));
INSERT INTO pipeschedule VALUES ('1/2', '40', 0.622, 0.109), ('1/2', '80', 0.546, 0.147),
  ('3/4', '40', 0.824, 0.113), ('3/4', '80', 0.742, 0.154), ('1', '40', 1.049, 0.133), ('1', '80', 0.957, 0.179),
  ('1-1/2', '40', 1.61, 0.145), ('1-1/2', '80', 1.5, 0.2), ('2', '40', 2.067, 0.154), ('2', '80', 1.939, 0.218),
  ('3', '40', 3.068, 0.216), ('3', '80', 2.9, 0.3), ('4', '40', 4.026, 0.237), ('4', '80', 3.826, 0.337),
  ('6', '40', 6.065, 0.28), ('6', '80', 5.761, 0.432), ('8', '40', 7.981, 0.322), ('8', '80', 7.625, 0.5),
  ('10', '40', 10.02, 0.365), ('10', '80', 9.562, 0.594), ('12', '40', 11.938, 0.406), ('12', '80', 11.374, 0.688);
-- DIN (EN 10220) pipe: DN and inside diameter (mm).
CREATE TABLE pipesdin (KeyOrder INTEGER, DN INTEGER PRIMARY KEY, InsideDia DOUBLE);
INSERT INTO pipesdin VALUES (1, 25, 28.5), (2, 32, 37.2), (3, 40, 43.1), (4, 50, 54.5), (5, 65, 70.3), (6, 80, 82.5),
  (7, 100, 107.1), (8, 125, 131.7), (9, 150, 159.3), (10, 200, 206.5), (11, 250, 260.4), (12, 300, 309.7);

-- In-line meter (model 240) sizes and bores (in).
CREATE TABLE inline (Name TEXT COLLATE NOCASE PRIMARY KEY, InsideDia DOUBLE);
INSERT INTO inline VALUES ('0.5-inch', 0.546), ('0.75-inch', 0.742), ('1-inch', 0.957), ('1.5-inch', 1.5),
  ('2-inch', 1.939), ('3-inch', 2.9), ('4-inch', 3.826), ('6-inch', 5.761), ('8-inch', 7.625);

-- Model code features. FeatureNumber: 0 parent, 1 process fluid, 2 flange, 3 material, 4 size,
-- 5 probe length, 6 electronics mounting, 7 input power, 8 output signal, 9 process temperature,
-- 10 pressure transducer, 11 process connection, 12 display. The lists show in Code order.
CREATE TABLE m22_featurelist (FeatureNumber INTEGER, Code INTEGER, Description TEXT COLLATE NOCASE,
  OrderCode TEXT COLLATE NOCASE, PRIMARY KEY (FeatureNumber, Code));
CREATE TABLE m23_featurelist (FeatureNumber INTEGER, Code INTEGER, Description TEXT COLLATE NOCASE,
  OrderCode TEXT COLLATE NOCASE, PRIMARY KEY (FeatureNumber, Code));
CREATE TEMPORARY TABLE shared (FeatureNumber INTEGER, Code INTEGER, Description TEXT, OrderCode TEXT);
INSERT INTO shared VALUES (0, 1, 'In-line Multi-Parameter Vortex Flow Meter', '240'),
  (0, 2, 'Insertion Multi-Parameter Vortex Flow Meter', '241'),
  (1, 1, 'Volumetric flow', 'V'), (1, 2, 'Mass flow, temperature', 'VT'),
  (1, 3, 'Mass flow, temperature and pressure', 'VTP'), (1, 4, 'Energy, temperature', 'VT EMS'),
  (1, 5, 'Energy, temperature and pressure', 'VTP EMS'), (1, 6, 'Mass flow, temperature, external pressure input', 'VTEP'),
  (6, 1, 'Local mounting', 'E2'), (6, 2, 'Remote mounting, cable length in feet', 'E4()'),
  (7, 1, '12 to 36 VDC', 'DCH'), (7, 2, '100 to 240 VAC, 50/60 Hz', 'AC'), (7, 3, '2-wire loop powered, 12 to 36 VDC', 'PV1L'),
  (8, 1, 'One analog output (4-20 mA), one pulse, HART', 'V4H'), (8, 2, 'One analog output (4-20 mA), one pulse, MODBUS', 'V4M'),
  (8, 3, 'Loop output (4-20 mA), HART', 'V4LH'), (8, 4, 'Three analog outputs (4-20 mA), three alarms, one pulse, HART', 'V3H'),
  (9, 1, 'Standard temperature, to 500 deg F', 'ST'), (9, 2, 'High temperature, to 750 deg F', 'HT'),
  (10, 1, 'No pressure transducer', 'P0'), (10, 2, 'Pressure transducer, 30 psia', 'P1'),
  (10, 3, 'Pressure transducer, 100 psia', 'P2'), (10, 4, 'Pressure transducer, 300 psia', 'P3'),
  (10, 5, 'Pressure transducer, 500 psia', 'P4'), (10, 6, 'Pressure transducer, 1500 psia', 'P5'),
  (12, 1, 'Display and keypad', 'DD'), (12, 2, 'No display', 'ND');
INSERT INTO m22_featurelist SELECT * FROM shared;
INSERT INTO m23_featurelist SELECT * FROM shared;
INSERT INTO m22_featurelist VALUES (2, 1, 'Wafer', 'W'), (2, 2, 'ANSI 150# Flange', 'F'), (2, 3, 'ANSI 300# Flange', 'G'),
  (2, 4, 'ANSI 600# Flange', 'H'), (2, 5, 'DIN PN 16 Flange', 'FD'), (2, 6, 'DIN PN 40 Flange', 'GD'),
  (2, 7, 'DIN PN 64 Flange', 'HD'),
  (3, 1, 'Carbon Steel', 'C'), (3, 2, '316L Stainless Steel', 'S'),
  (4, 1, '0.5-inch', '005'), (4, 2, '0.75-inch', '007'), (4, 3, '1-inch', '01'), (4, 4, '1.5-inch', '015'),
  (4, 5, '2-inch', '02'), (4, 6, '3-inch', '03'), (4, 7, '4-inch', '04'), (4, 8, '6-inch', '06'), (4, 9, '8-inch', '08');
-- Compression connections have codes under 34 (the only ones offered with probe length CL).
INSERT INTO m23_featurelist VALUES (5, 1, 'Standard length', 'LS'), (5, 2, 'Compact length', 'LC'),
  (5, 3, 'Extended length', 'LE'), (5, 4, 'Compact length, compression connection only', 'CL'),
  (11, 1, 'Compression, 2 inch NPT', 'CM'), (11, 2, 'Compression, 2 inch 150# Flange', 'CF'),
  (11, 3, 'Compression, DN 50 PN 16 Flange', 'CFD'), (11, 4, 'Compression, 2 inch 300# Flange', 'CG'),
  (11, 5, 'Compression, DN 50 PN 40 Flange', 'CGD'), (11, 6, 'Compression, 2 inch 600# Flange', 'CH'),
  (11, 7, 'Compression, DN 50 PN 64 Flange', 'CHD'),
  (11, 34, 'Packing Gland, 2 inch NPT', 'PM'), (11, 35, 'Packing Gland, 2 inch 150# Flange', 'PF'),
  (11, 36, 'Packing Gland, DN 50 PN 16 Flange', 'PFD'), (11, 37, 'Packing Gland, 2 inch 300# Flange', 'PG'),
  (11, 38, 'Packing Gland, DN 50 PN 40 Flange', 'PGD'), (11, 39, 'Packing Gland, 2 inch 600# Flange', 'PH'),
  (11, 40, 'Packing Gland, DN 50 PN 64 Flange', 'PHD'), (11, 41, 'Packing Gland, 2 inch NPT, Retractor', 'PMR'),
  (11, 42, 'Packing Gland, 2 inch 150# Flange, Retractor', 'PFR'),
  (11, 43, 'Packing Gland, DN 50 PN 16 Flange, Retractor', 'PFDR'),
  (11, 44, 'Packing Gland, 2 inch 300# Flange, Retractor', 'PGR'),
  (11, 45, 'Packing Gland, DN 50 Pn 40 Flange, Retractor', 'PGDR'),
  (11, 46, 'Packing Gland, 2 inch 600# Flange, Retractor', 'PHR'),
  (11, 47, 'Packing Gland, DN 50 PN 64 Flange, Retractor', 'PHDR');

-- Accessory catalogue: ItemNumber 7 fits both models, 4 the insertion meter only.
CREATE TABLE Accessories ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, ItemNumber INTEGER, OrderCode TEXT COLLATE NOCASE,
  Description TEXT COLLATE NOCASE);
INSERT INTO Accessories (ItemNumber, OrderCode, Description) VALUES (7, 'RD', 'Remote display'),
  (4, 'IV', '2 inch full-port isolation valve'), (7, 'CC', 'Calibration certificate'),
  (4, 'HT', 'Hot tap drilling kit'), (7, 'CB', 'Remote electronics cable, per foot');
