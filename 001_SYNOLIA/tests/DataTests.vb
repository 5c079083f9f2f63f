' The data layer: the database files of a new profile, the table adapters of the data sets on the
' SqlServerCe stand-in, SettingsStore, and the error paths the code checks for.
Imports System.Data.SqlServerCe

Public Class DataTests
    Implements IDisposable

    ' Each test works in a profile folder of its own: |DataDirectory| of My.Settings' connection strings.
    Private ReadOnly profile As String = Path.Combine(Path.GetTempPath(), "datatests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly oldDataDirectory As Object = AppDomain.CurrentDomain.GetData("DataDirectory")
    Private ReadOnly oldInstallPath As String = Startup.QuotedInstallPath

    Public Sub New()
        Directory.CreateDirectory(profile)
        AppDomain.CurrentDomain.SetData("DataDirectory", profile)
        ' The first use of My.Settings in the process makes its database files here, not in the runner's folder.
        Assert.NotNull(My.MySettings.Default)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AppDomain.CurrentDomain.SetData("DataDirectory", oldDataDirectory)
        Startup.QuotedInstallPath = oldInstallPath
        Directory.Delete(profile, True)
    End Sub

    <Fact>
    Public Sub NewProfileGetsItsDatabaseFilesOnce()
        DatabaseFiles.EnsureDatabaseFiles(My.MySettings.Default)
        Assert.True(File.Exists(Path.Combine(profile, "DecoderData.sdf")))
        Assert.True(File.Exists(Path.Combine(profile, "BELREBEXData.sdf")))
        ' An existing file is kept; a missing script makes no file.
        Dim script As String = Path.Combine(Path.GetDirectoryName(GetType(DatabaseFiles).Assembly.Location), DatabaseFiles.ScriptFolder, DatabaseFiles.DecoderDataScript)
        Assert.False(DatabaseFiles.EnsureDatabase(My.MySettings.Default.DecoderDataConnectionString, script))
        Assert.False(DatabaseFiles.EnsureDatabase("Data Source=" & Path.Combine(profile, "Other.sdf"), Path.Combine(profile, "none.sql")))
        Assert.False(File.Exists(Path.Combine(profile, "Other.sdf")))
    End Sub

    <Fact>
    Public Sub DecoderDataSetManufacturerSavedByManagerAndFilledBack()
        DatabaseFiles.EnsureDatabaseFiles(My.MySettings.Default)
        Dim adapter As New ManufacturersTableAdapter()
        Dim manager As New TableAdapterManager()
        manager.SetManufacturersTableAdapter(adapter)
        Dim ds As New SYNOLIA.DecoderDataSet()
        ds.GetProgramTable().AddManufacturersRowFromValues(97, "Maker", True, False, False, False, False, False, False)
        Assert.Equal(1, manager.UpdateAll(ds))
        Dim loaded As New SYNOLIA.DecoderDataSet()
        Assert.Equal(1, adapter.Fill(loaded.GetProgramTable()))
        loaded.GetProgramTable().FindById(97).Name = "Maker II"
        Assert.Equal(1, manager.UpdateAll(loaded))
        Assert.Equal("Maker II", adapter.GetData().FindById(97).Name)
    End Sub

    <Fact>
    Public Sub BelrebexVinListInsertedUpdatedAndReadBack()
        DatabaseFiles.EnsureDatabaseFiles(My.MySettings.Default)
        Dim adapter As New BelrebexDataTableAdapter2()
        Assert.Equal(1, adapter.InsertRecord(1, 7, 2, 3, "Lok 1"))
        Dim ds As New LocoData.BELREBEXDataDataSet()
        Assert.Equal(1, adapter.Fill4(ds.VinList))
        Assert.Equal(CShort(2), ds.VinList.Rows(0)("ControlUnit"))
        Dim stamp As New Date(2026, 12, 14, 15, 30, 0)
        ds.VinList.Rows(0)("Label") = "Lok 1a"
        ds.VinList.Rows(0)("TimeStamp") = stamp
        ds.VinList.Rows.Add(9, 7, stamp, CShort(1), 4, "Lok 9")
        Assert.Equal(2, adapter.UpdateDataSet(ds))
        Dim back As DataRow = adapter.GetDataBy(1).Rows(0)
        Assert.Equal("Lok 1a", back("Label"))
        Assert.Equal(stamp, back("TimeStamp"))
        Assert.Equal(1, adapter.UpdateRecordSimple(7, 5, 3, "Lok 1b", 1))
        Assert.Equal(CShort(5), adapter.GetDataBy(1).Rows(0)("ControlUnit"))
        ' A wrong value: a missing label is refused before anything is written.
        Assert.Throws(Of ArgumentNullException)(Function() adapter.InsertRecord(2, 7, 1, 1, Nothing))
        Assert.Equal(2, adapter.GetData().Rows.Count)
    End Sub

    <Fact>
    Public Sub SettingsStoreReadGivesDefaultAndWriteErrorReachesCaller()
        DatabaseFiles.EnsureDatabaseFiles(My.MySettings.Default)
        Startup.QuotedInstallPath = "Data Source=" & Path.Combine(profile, "DecoderData.sdf")
        ' The program's start makes its documents folder (MainForm); the error log is written beside it.
        Directory.CreateDirectory(Startup.DocumentsRootPath)
        Dim store As New DecoderDataSetModule.SettingsStore()
        ' Its SQL is hidden: the read's error is caught and the default comes back, the write's lookup raises.
        Assert.Equal("COM1", store.ReadValue("Port", "COM1"))
        Assert.Throws(Of SqlCeException)(Function() store.SetSettingValue("Port", "COM3"))
    End Sub

    <Fact>
    Public Sub MissingDatabaseFileRaisesAndMakesNone()
        Dim empty As String = Directory.CreateDirectory(Path.Combine(profile, "empty")).FullName
        AppDomain.CurrentDomain.SetData("DataDirectory", empty)
        Dim adapter As New BelrebexDataTableAdapter()
        Assert.Throws(Of SqlCeException)(Function() adapter.FillTable(New SYNOLIA.BELREBEXDataDataSet().qc))
        Assert.Empty(Directory.GetFiles(empty))
    End Sub
End Class
