''' <summary>
''' NUnit tests for the setup and band-database helpers, run on the sample database or temp files.
''' They check that window position and last database survive a save and reread of the setup file,
''' and that key/value lookups fall back or fail as asked. They also check that inserting a band
''' splits the band it lands in, that deleting one hands its range to a neighbour, and that a save
''' keeps every table.
''' </summary>
Public Class BandTextTests

    ' The sample database in stubs/, read as the main window reads a database.
    Private Function ReadDatabase(Optional ByVal strFile As String = Nothing) As DataSet
        Dim ds As New DataSet
        ' With no file given, If falls back to the sample, four folders up from the test output
        ' directory.
        ds.ReadXml(If(strFile, Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "stubs", "BandText.xml")))
        Return ds
    End Function

    Private Sub AssertBand(ByVal dr As DataRow, ByVal f0 As Double, ByVal f1 As Double, ByVal strName As String)
        ' Compares within 1e-10 so doubles read back from XML need not match bit for bit.
        Assert.AreEqual(f0, dr.Item("Low"), 0.0000000001)
        Assert.AreEqual(f1, dr.Item("High"), 0.0000000001)
        Assert.AreEqual(strName, dr.Item("Name"))
    End Sub

    <Test>
    Public Sub SetupParametersSurviveSaveAndRead()
        Dim ErrMsg As String = ""

        ' A fixed temp name, overwritten on each run.
        strSetupFile = Path.Combine(Path.GetTempPath, "BandTextEditor_Setup_Test.xml")
        Assert.IsTrue(CreateSetupFile(strSetupFile, ErrMsg), ErrMsg)
        dsSetup = New DataSet
        dsSetup.ReadXml(strSetupFile)
        ' A freshly created setup file gives the origin and an empty database path.
        Assert.AreEqual(New Point(0, 0), WindowPosition)
        Assert.AreEqual("", ActiveDatabase)

        ActiveDatabase = "/data/radio.xml"
        WindowPosition = New Point(120, 80)
        Assert.IsTrue(SaveXMLdata(strSetupFile, dsSetup, ErrMsg), ErrMsg)

        ' A new DataSet, so the values checked next can only have come from the file.
        dsSetup = New DataSet
        dsSetup.ReadXml(strSetupFile)
        Assert.AreEqual("/data/radio.xml", ActiveDatabase)
        Assert.AreEqual(New Point(120, 80), WindowPosition)
    End Sub

    <Test>
    Public Sub DataSetValuesFallBackToDefaultOrFail()
        Dim ds As DataSet = ReadDatabase()
        Dim ErrMsg As String = ""
        Dim strValue As String = ""

        ' The sample State table has no Mode row, so the default CW is returned and the call
        ' succeeds.
        Assert.IsTrue(GetDataSetValue(ds, "State", "Key", "Mode", "Value", strValue, "CW", ErrMsg))
        Assert.AreEqual("CW", strValue)
        ' A Nothing default turns the missing key into a failure with a message.
        Assert.IsFalse(GetDataSetValue(ds, "State", "Key", "Mode", "Value", strValue, Nothing, ErrMsg))
        Assert.IsNotEmpty(ErrMsg)
        ErrMsg = ""
        ' The sample has no Setup table, so FindRow throws and even a non-Nothing default cannot
        ' help.
        Assert.IsFalse(GetDataSetValue(ds, "Setup", "Key", "Band", "Value", strValue, "", ErrMsg))
        Assert.IsNotEmpty(ErrMsg)

        Assert.IsTrue(SetDataSetValue(ds, "State", "Key", "Mode", "Value", "USB", ErrMsg))
        Assert.IsTrue(SetDataSetValue(ds, "State", "Key", "Band", "Value", "20M", ErrMsg))
        ' Mode was added as a new row while Band already existed and was only updated: 2 + 1 = 3.
        Assert.AreEqual(3, ds.Tables("State").Rows.Count)
        Assert.IsTrue(GetDataSetValue(ds, "State", "Key", "Band", "Value", strValue, Nothing, ErrMsg))
        Assert.AreEqual("20M", strValue)
    End Sub

    ' Under a culture with a decimal comma, as the row filter must not depend on it.
    <Test, SetCulture("de-DE")>
    Public Sub InsertSplitsTheBandItFallsIn()
        Dim dt As DataTable = ReadDatabase().Tables("BandText")
        Dim ErrMsg As String = ""

        ' 7.0–7.1 lies inside 40M Amateur 6.9–7.3, which splits around it at 0.000001 steps:
        ' 6.999999 below, 7.100001 above, so 6 rows become 8.
        Assert.IsTrue(InsertRow(7.0, 7.1, "40M CW", True, dt, ErrMsg), ErrMsg)
        Assert.AreEqual(8, dt.Rows.Count)
        AssertBand(dt.Rows(1), 6.9, 6.999999, "40M Amateur")
        AssertBand(dt.Rows(2), 7.0, 7.1, "40M CW")
        AssertBand(dt.Rows(3), 7.100001, 7.3, "40M Amateur")
    End Sub

    <Test>
    Public Sub DeleteHandsTheRangeToANeighbour()
        Dim dt As DataTable = ReadDatabase().Tables("BandText")
        Dim ErrMsg As String = ""

        InsertRow(7.0, 7.1, "40M CW", True, dt, ErrMsg)
        ' Both neighbours of the CW row are 40M Amateur, so they merge back into 6.9–7.3 and 8
        ' rows become 6.
        Assert.IsTrue(DeleteRow(2, dt, ErrMsg), ErrMsg)
        Assert.AreEqual(6, dt.Rows.Count)
        AssertBand(dt.Rows(1), 6.9, 7.3, "40M Amateur")

        ' Neighbours of other names: the lower one takes the range up to the deleted band's top.
        Assert.IsTrue(DeleteRow(2, dt, ErrMsg), ErrMsg)
        Assert.AreEqual(5, dt.Rows.Count)
        AssertBand(dt.Rows(1), 6.9, 7.5, "40M Amateur")
        AssertBand(dt.Rows(2), 7.500001, 10.1, "General")
    End Sub

    <Test>
    Public Sub SaveKeepsTheBandsAndTheOtherTables()
        Dim ds As DataSet = ReadDatabase()
        Dim strFile As String = Path.GetTempFileName
        Dim ErrMsg As String = ""

        InsertRow(7.0, 7.1, "40M CW", True, ds.Tables("BandText"), ErrMsg)
        Assert.IsTrue(SaveXMLdata(strFile, ds, ErrMsg), ErrMsg)

        ds = ReadDatabase(strFile)
        Assert.AreEqual(8, ds.Tables("BandText").Rows.Count)
        AssertBand(ds.Tables("BandText").Rows(2), 7.0, 7.1, "40M CW")
        ' WriteSchema lets TX come back as a Boolean rather than as text.
        Assert.AreEqual(True, ds.Tables("BandText").Rows(2).Item("TX"))
        Assert.AreEqual(2, ds.Tables("State").Rows.Count)
        Assert.AreEqual("40M", ds.Tables("State").Rows(1).Item("Value"))
    End Sub

    <Test>
    Public Sub InsertAndDeleteWorkAtBothEndsOfTheTable()
        Dim dt As DataTable = ReadDatabase().Tables("BandText")
        Dim ErrMsg As String = ""

        Assert.IsTrue(InsertRow(6.0, 6.2, "49M Broadcast", False, dt, ErrMsg), ErrMsg)
        Assert.IsTrue(InsertRow(14.0, 14.35, "20M Amateur", True, dt, ErrMsg), ErrMsg)
        Assert.AreEqual(8, dt.Rows.Count)
        AssertBand(dt.Rows(0), 6.0, 6.2, "49M Broadcast")
        ' Inserting at the top trims General to end just below the new band, at 13.999999.
        AssertBand(dt.Rows(6), 10.150001, 13.999999, "General")
        AssertBand(dt.Rows(7), 14.0, 14.35, "20M Amateur")

        Assert.IsTrue(DeleteRow(0, dt, ErrMsg), ErrMsg)
        Assert.IsTrue(DeleteRow(6, dt, ErrMsg), ErrMsg)
        Assert.AreEqual(6, dt.Rows.Count)
        ' Deleting the first band leaves Broadcast's own range unchanged, while deleting the last
        ' one extends General up to 14.35.
        AssertBand(dt.Rows(0), 6.5, 6.899999, "Broadcast")
        AssertBand(dt.Rows(5), 10.150001, 14.35, "General")
    End Sub

End Class
