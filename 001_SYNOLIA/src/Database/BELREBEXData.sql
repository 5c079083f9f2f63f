-- Schema of BELREBEXData.sdf (My.Settings.BELREBEXDataConnectionString), shipped with App.
-- The first run of App creates the database file from this script where the file is missing
-- (DatabaseFiles.vb). It holds the tables whose columns the files show in plain text: the SQL of
-- BelrebexDataTableAdapter (qc), BelrebexDataTableAdapter2 (VinList) and BelrebexDataTableAdapter3
-- (QRInfo), and the columns that the screens bind to (BusMapper, SwitchBoard, LocoUserData, LocoUserFiles, LocoPictures). The
-- other tables of BELREBEXDataDataSet show no columns in the files and are not created here.
-- One statement per ';' at the end of a line; lines starting with '--' are comments.

CREATE TABLE [qc] (
    [ID] SMALLINT NOT NULL PRIMARY KEY,
    [Name] INT
);

CREATE TABLE [VinList] (
    [AutoID] INT NOT NULL PRIMARY KEY,
    [snID] INT,
    [TimeStamp] DATETIME,
    [ControlUnit] SMALLINT,
    [Channel] INT,
    [Label] NVARCHAR(100)
);

CREATE TABLE [QRInfo] (
    [ID] NUMERIC(18, 0) NOT NULL PRIMARY KEY,
    [Name] NVARCHAR(100),
    [InvalidPrefix] BIT,
    [InvalidSuffix] NVARCHAR(100),
    [InvalidZero] BIT
);

CREATE TABLE [BusMapper] (
    [Bus] INT NOT NULL PRIMARY KEY,
    [WP] BIT,
    [VDD] BIT,
    [VDDQ] BIT,
    [VPP] BIT,
    [WSS] BIT,
    [WPWR] BIT,
    [Relay] BIT,
    [Temperature] BIT
);

CREATE TABLE [SwitchBoard] (
    [Source] INT NOT NULL,
    [Destination] TINYINT NOT NULL,
    PRIMARY KEY ([Source], [Destination])
);

CREATE TABLE [LocoUserData] (
    [ID_LOCO] INT NOT NULL,
    [OBJ_NAME] NVARCHAR(100) NOT NULL,
    [VALUE] NVARCHAR(1024),
    PRIMARY KEY ([ID_LOCO], [OBJ_NAME])
);

CREATE TABLE [LocoUserFiles] (
    [Loco_Attachment_fkLoco_SyID] INT NOT NULL,
    [Attachment_Filename] NVARCHAR(260) NOT NULL,
    [Attachment_Original_Path] NVARCHAR(1024),
    PRIMARY KEY ([Loco_Attachment_fkLoco_SyID], [Attachment_Filename])
);

CREATE TABLE [LocoPictures] (
    [locomotive_id] INT NOT NULL,
    [picture_notes] NVARCHAR(1024),
    [picture_file_name] NVARCHAR(260) NOT NULL,
    PRIMARY KEY ([locomotive_id], [picture_file_name])
);

-- The loco record's lists (LocoDataForm.3.vb:53-97). Their columns are named in the files only by hidden strings
-- (binding DataMembers, Find keys), apart from those below; each table gets the key column the code reads by
-- position (column 0: FuncTemplate is filtered by loco id there, FillByLocoId) and the named ones. No rows.
CREATE TABLE [LocoClass] (
    [ID] INT NOT NULL PRIMARY KEY
);

CREATE TABLE [LocoFuncClass] (
    [ID] INT NOT NULL PRIMARY KEY
);

CREATE TABLE [LocoFuncDesc] (
    [ID] INT NOT NULL PRIMARY KEY
);

CREATE TABLE [FuncTemplate] (
    [ID_LOCO] INT NOT NULL
);

CREATE TABLE [LocoDataPicture] (
    [Icon] NVARCHAR(260) NOT NULL PRIMARY KEY
);

-- The loco's decoder, its stored CV/byte values and the operating-mode names (LocoDecoderAdapter, LocoValueAdapter,
-- DataAdapterHost; the loco record's CV programmer, SX1 settings panel and decoder page). The files name their columns
-- only by hidden strings: the data set declares them under those names and the adapters match them by position to
-- these (the loco id first, as FillByLocoId reads it).
CREATE TABLE [LocoDecoder] (
    [ID_LOCO] INT NOT NULL PRIMARY KEY,
    [DecoderGUID] UNIQUEIDENTIFIER,
    [ManufacturerID] INT,
    [ProgType] INT,
    [VersionMajor] INT,
    [VersionMinor] INT
);

CREATE TABLE [LocoValue] (
    [ID_LOCO] INT NOT NULL,
    [Family] NVARCHAR(100) NOT NULL,
    [Number] INT NOT NULL,
    [Value] INT,
    PRIMARY KEY ([ID_LOCO], [Family], [Number])
);

CREATE TABLE [OPMODENames] (
    [OPMODE] INT NOT NULL PRIMARY KEY
);

-- The session's loco list (DeviceProtocol.DataStore, read by BelrebexDevice.LoadRows by column position): the loco
-- address, mode, speed steps (Index), name (Label), Offset, Length, the flags of lists 2 to 18 and the format (Cv).
CREATE TABLE [LocoRowList] (
    [ID] INT NOT NULL PRIMARY KEY,
    [Mode] INT,
    [Index] INT,
    [Label] NVARCHAR(100),
    [Offset] INT,
    [Length] INT,
    [Level2] BIT,
    [Level3] BIT,
    [Level4] BIT,
    [Level5] BIT,
    [Level6] BIT,
    [Level7] BIT,
    [Level8] BIT,
    [Level9] BIT,
    [Level10] BIT,
    [Level11] BIT,
    [Level12] BIT,
    [Level13] BIT,
    [Level14] BIT,
    [Level15] BIT,
    [Level16] BIT,
    [Level17] BIT,
    [Level18] BIT,
    [Cv] INT
);

-- ProgSettings is read over Startup.QuotedBackupPath (a path built from hidden strings); the table is made here too.
CREATE TABLE [ProgSettings] (
    [ID] INT NOT NULL PRIMARY KEY
);
