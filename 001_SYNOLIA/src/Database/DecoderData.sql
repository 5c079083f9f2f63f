-- Schema of DecoderData.sdf (My.Settings.DecoderDataConnectionString), shipped with App.
-- The first run of App creates the database file from this script where the file is missing
-- (DatabaseFiles.vb). Tables and columns are the plain names of the typed data set DecoderDataSet
-- (its row properties, its Add...Row parameters) and of the plain SQL of DecoderTableAdapter; the
-- adapters of SchemaTableAdapters.vb read and write them. The adapters whose SQL is a hidden string
-- (DecoderTableAdapter2/3/4) do not reach these tables.
-- One statement per ';' at the end of a line; lines starting with '--' are comments.

CREATE TABLE [Manufacturers] (
    [ID] INT NOT NULL PRIMARY KEY,
    [Name] NVARCHAR(100) NOT NULL,
    [Flag1] BIT,
    [Flag2] BIT,
    [Flag3] BIT,
    [Flag4] BIT,
    [Flag5] BIT,
    [Flag6] BIT,
    [Flag7] BIT
);

CREATE TABLE [Decoder] (
    [GUID] UNIQUEIDENTIFIER NOT NULL PRIMARY KEY,
    [Name] NVARCHAR(100) NOT NULL,
    [ManufacturerID] INT NOT NULL,
    [ProductID] INT NOT NULL,
    [IsEnabled] BIT,
    [IsHidden] BIT,
    [DCC] BIT,
    [VersionMajor] INT,
    [VersionMinor] INT,
    [PreferredDataFormat] NVARCHAR(100),
    [FormatMaster] BIT,
    [PROGSX1STD] BIT,
    [PROGSX1EXT] BIT,
    [PROGSX1PA] BIT,
    [PROGSX1DCC] BIT,
    [PROGSX2DCC] BIT,
    [PROGSX2PA] BIT,
    [AD] BIT,
    [RELEVANCE] INT,
    [SUSI] BIT,
    [Path] NVARCHAR(1024),
    [PREDEFINED] BIT,
    [Description] NVARCHAR(1024)
);

CREATE TABLE [ParamTable] (
    [ParentGUID] UNIQUEIDENTIFIER NOT NULL,
    [ParamID] INT NOT NULL,
    [ParamType] NVARCHAR(100) NOT NULL,
    [ParamName] NVARCHAR(100),
    [ParamValueMin] INT,
    [ParamValueMax] INT,
    [ParamValueDefault] INT,
    [ParamGroup] NVARCHAR(100),
    [ParamReadOnly] BIT,
    [ParamCommonName] NVARCHAR(100),
    [ParamDisplayType] NVARCHAR(100),
    [ParamDescription] NVARCHAR(1024),
    PRIMARY KEY ([ParentGUID], [ParamID], [ParamType])
);

CREATE TABLE [ParamBit] (
    [ParentGUID] UNIQUEIDENTIFIER NOT NULL,
    [ParamID] INT NOT NULL,
    [ParamType] NVARCHAR(100) NOT NULL,
    [ParamBitNo] INT NOT NULL,
    [ParamBitName] NVARCHAR(100),
    [ParamBitDescription] NVARCHAR(1024),
    PRIMARY KEY ([ParentGUID], [ParamID], [ParamType], [ParamBitNo])
);

CREATE TABLE [ParamCommonNames] (
    [Key] NVARCHAR(100) NOT NULL PRIMARY KEY,
    [Alias] NVARCHAR(100)
);

CREATE TABLE [ParamDisplayTypes] (
    [Name] NVARCHAR(100) NOT NULL PRIMARY KEY,
    [TypeList] NVARCHAR(1024) NOT NULL
);

CREATE TABLE [ParamGroups] (
    [Name] NVARCHAR(100) NOT NULL PRIMARY KEY,
    [GroupKey] NVARCHAR(100)
);

CREATE TABLE [Info] (
    [Key] NVARCHAR(100) NOT NULL PRIMARY KEY,
    [Value] NVARCHAR(1024)
);

CREATE TABLE [UpdateFiles] (
    [DecoderID] UNIQUEIDENTIFIER NOT NULL,
    [Name] NVARCHAR(100) NOT NULL,
    [Index] INT,
    [Version] INT,
    [Path] NVARCHAR(1024),
    [Content] NVARCHAR(1024),
    PRIMARY KEY ([DecoderID], [Name])
);

-- The table of the plain SQL of DecoderTableAdapter (it fills DecoderDataSet.ParamTableDataTable).
CREATE TABLE [tblConfigNozzle] (
    [NozzleID] UNIQUEIDENTIFIER NOT NULL,
    [NozzleNr] INT NOT NULL,
    [Name] NVARCHAR(100) NOT NULL,
    [CreatedAt] NVARCHAR(100),
    [NrOfNozzles] INT,
    [NozzleType] INT,
    [NozzleSize] INT,
    [SprayWith] NVARCHAR(100),
    [SprayWithout] BIT,
    [SerialData1] NVARCHAR(100),
    [SerialData2] NVARCHAR(100),
    [SerialData3] NVARCHAR(100),
    PRIMARY KEY ([NozzleID], [NozzleNr], [Name])
);
