CREATE TABLE tblTestArtCat (testartid NVARCHAR(10), testart INTEGER, testart_def NVARCHAR(100), relevanceid INTEGER, langid INTEGER);
CREATE TABLE tblVehicleCat (vehicleid INTEGER, vehicle_short NVARCHAR(20), vehicle_def NVARCHAR(100), langid INTEGER);
CREATE TABLE tblManufacture (manufactureid INTEGER, manu_name NVARCHAR(100), manu_name_short NVARCHAR(20));
CREATE TABLE tblSubstance (substanceid INTEGER PRIMARY KEY, substancename NVARCHAR(255), substancename_inci NVARCHAR(255), kltx_vork_id INTEGER);
CREATE TABLE tblTestSubst (testsubstid INTEGER PRIMARY KEY, substanceid INTEGER, concentration REAL, vehicleid INTEGER, manufactureid INTEGER, orderid NVARCHAR(50));
CREATE TABLE tblBlock (blockid INTEGER PRIMARY KEY, blocknr INTEGER, blockname NVARCHAR(255), testartid NVARCHAR(10), contactid INTEGER, block_from NVARCHAR(20), block_to NVARCHAR(20));
CREATE TABLE tblBlockSubst (blockid INTEGER, position INTEGER, testsubstid INTEGER);
CREATE INDEX idx_tblBlockSubst_blockid ON tblBlockSubst (blockid);
