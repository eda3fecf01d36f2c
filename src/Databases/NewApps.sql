-- NewApps: the stored applications, their pipe, process conditions, specified meters and
-- accessories, the fluids they use, and the customers. The build makes it the SQLite file
-- Databases/NewApps.mdb beside the program, opened through the OleDb stand-in (stubs/OleDb.vb).
-- It ships empty. Text columns compare without case, as in Jet; REAL data is declared DOUBLE.
CREATE TABLE Application ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, Title TEXT COLLATE NOCASE, CreationDate DATETIME,
  FluidType TEXT COLLATE NOCASE, Fluid TEXT COLLATE NOCASE, PipeType TEXT COLLATE NOCASE, CustomerId INTEGER,
  CustomerName TEXT COLLATE NOCASE);
CREATE TABLE Pipe (AppIndex INTEGER NOT NULL, DNNumber INTEGER, InsideDia DOUBLE, NominalOD TEXT COLLATE NOCASE,
  Schedule TEXT COLLATE NOCASE, Units TEXT COLLATE NOCASE, Wall DOUBLE, PipeType TEXT COLLATE NOCASE);
-- Three rows per application, in this order: flow, temperature, pressure.
CREATE TABLE ProcessParams ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER NOT NULL, Maximum DOUBLE,
  Minimum DOUBLE, Nominal DOUBLE, Unit0 TEXT COLLATE NOCASE, Unit1 TEXT COLLATE NOCASE);
CREATE TABLE SpecMeters ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Tag TEXT COLLATE NOCASE,
  MeterSize TEXT COLLATE NOCASE, InsideDiameter DOUBLE, DiameterUnits TEXT COLLATE NOCASE, ParentNumber TEXT COLLATE NOCASE,
  ProcessFluid TEXT COLLATE NOCASE, ElectronicsMounting TEXT COLLATE NOCASE, DisplayOptions TEXT COLLATE NOCASE,
  InputPower TEXT COLLATE NOCASE, OutputSignal TEXT COLLATE NOCASE, ProcessTemperature TEXT COLLATE NOCASE,
  PressureTransducer TEXT COLLATE NOCASE, ProcessConnection TEXT COLLATE NOCASE, ProbeLen_MeterSize TEXT COLLATE NOCASE,
  PrintFlag BOOLEAN NOT NULL DEFAULT 0, SerialNumber TEXT COLLATE NOCASE, MeterNotes TEXT COLLATE NOCASE);
CREATE TABLE Accessories (AccessoryIndex INTEGER PRIMARY KEY AUTOINCREMENT, MeterIndex INTEGER, Qty INTEGER,
  OrderCode TEXT COLLATE NOCASE, Description TEXT COLLATE NOCASE);
CREATE TABLE OtherGas ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Gs DOUBLE, Name TEXT COLLATE NOCASE,
  Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE, Z DOUBLE);
CREATE TABLE OtherLiquid ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Density DOUBLE,
  DensityUnit TEXT COLLATE NOCASE, Name TEXT COLLATE NOCASE, Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE);
CREATE TABLE LiquifiedGas ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, AppIndex INTEGER, Density DOUBLE,
  DensityUnit TEXT COLLATE NOCASE, Name TEXT COLLATE NOCASE, Viscosity DOUBLE, ViscosityUnit TEXT COLLATE NOCASE);
CREATE TABLE Customer ([Index] INTEGER PRIMARY KEY AUTOINCREMENT, CompanyName TEXT COLLATE NOCASE,
  IndustryCode TEXT COLLATE NOCASE);
-- An address has its customer's Index.
CREATE TABLE Address ([Index] INTEGER PRIMARY KEY, ContactType TEXT COLLATE NOCASE, ContactFirstName TEXT COLLATE NOCASE,
  ContactLastName TEXT COLLATE NOCASE, ContactTitle TEXT COLLATE NOCASE, EmailAddress TEXT COLLATE NOCASE,
  Address TEXT COLLATE NOCASE, Address1 TEXT COLLATE NOCASE, City TEXT COLLATE NOCASE, StateOrProvince TEXT COLLATE NOCASE,
  PostalCode TEXT COLLATE NOCASE, Country TEXT COLLATE NOCASE, PhoneNumber TEXT COLLATE NOCASE,
  Extension TEXT COLLATE NOCASE, FaxNumber TEXT COLLATE NOCASE, PrintFlag BOOLEAN NOT NULL DEFAULT 1);
