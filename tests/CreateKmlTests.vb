''' <summary>
''' Checks that the Create KML button turns the opened log into a KML file and an error text file in
''' the output folder. Each test opens a log through MainFormTests.OpenedMain, may filter it, and
''' then calls CreateKml. CreateKml points the shared PathFileToSave at a fresh temporary folder for
''' the click and puts it back afterwards. The constructor's StartFresh call gives every test the
''' first-start settings, and the tests read those back through gGetSetting to build the expected
''' icon paths.
''' </summary>
Public Class CreateKmlTests

    Public Sub New()
        StartFresh()
    End Sub

    ''' <summary>Runs Create KML into a new folder and returns the message box captions and that folder.</summary>
    Private Shared Function CreateKml(main As frmMain, ByRef folder As String) As List(Of String)
        ' PathFileToSave is shared program state, so the caller's value is kept here and restored
        ' in Finally even when the click throws; without that, later tests would write into this
        ' folder.
        Dim saved As String = PathFileToSave
        folder = NewFolder()
        PathFileToSave = folder
        Try
            ' The answerer closes each message box the click raises and records its caption, so
            ' the click returns instead of blocking on a modal box.
            Using answerer As New ModalAnswerer()
                main.btnCreate.PerformClick()
                Return answerer.Captions
            End Using
        Finally
            PathFileToSave = saved
        End Try
    End Function

    Private Shared Function OnlyFile(folder As String, pattern As String) As String
        Return Directory.GetFiles(folder, pattern).Single()
    End Function

    <Fact>
    Public Sub CreateKml_WritesStylesStationOnePlacemarkPerCallAndErrorFile()
        gSetSetting("MyCallsign", "IZ1ABC")
        gSetSetting("MyLatitude", "45.07")
        gSetSetting("MyLongitude", "7.68")
        gSetSetting("MyDescription", "Turin & Milan<br/>QTH")
        Dim folder As String = Nothing
        Using main As frmMain = MainFormTests.OpenedMain(MainFormTests.SampleLog &
                "<QSO_DATE:8>20140316 <CALL:5>G0ABC <BAND:3>20M <MODE:3>SSB <LAT:11>N051 30.000 <LON:11>W000 07.500 <EOR>" & vbCrLf)
            ' Exactly one caption, INFO, is expected from the whole run.
            Assert.Equal({"INFO"}, CreateKml(main, folder))
        End Using

        Dim kmlPath As String = OnlyFile(folder, "*.kml")
        ' The name is eight digits, a space, six digits and then the filter text, which is ALL
        ' when no filter is applied.
        Assert.Matches("^\d{8} \d{6} ALL\.kml$", IO.Path.GetFileName(kmlPath))
        Dim kml As String = File.ReadAllText(kmlPath)
        Dim doc = Xml.Linq.XDocument.Parse(kml)
        ' Placemark names, read from each placemark's first child, give the station first and then
        ' one placemark per call in log order. The two QSOs with the same call make a single
        ' placemark, and the call without any position gets none.
        Assert.Equal({"IZ1ABC", "IK2AB", "W1AW", "G0ABC"}, doc.Descendants().Where(Function(x) x.Name.LocalName = "Placemark").Select(Function(p) p.Elements().First().Value).ToArray())
        Assert.Contains("<href>" & gGetSetting("MarkerIcon") & "</href>", kml)
        Assert.Contains("<href>" & gGetSetting("HomeIcon") & "</href>", kml)
        Assert.Contains("<LookAt>", kml)
        ' The ampersand in the description is expected as the letter e, while the br tag passes
        ' through unchanged.
        Assert.Contains("<description>Turin e Milan<br/>QTH</description>", kml)
        Assert.Contains("<styleUrl>#MyIconStation</styleUrl>", kml)
        Assert.Contains("<coordinates>7.68,45.07</coordinates>", kml)
        Assert.Contains("Dxcc:248 - ITALY", kml)
        Assert.Contains("15/03/2014 20M SSB<br/>", kml)
        Assert.Contains("02/01/2014 40M CW<br/>", kml)
        ' This placemark has only the locator JN45GE. That square spans 8.5 to 8.5833 east and
        ' 45.1667 to 45.2083 north, so its centre is 8.541667,45.1875, written longitude first.
        Assert.Contains("<coordinates>8.541667,45.1875</coordinates>", kml)
        ' Explicit LAT and LON are used as given. W072 43.650 is 72 + 43.65/60 = 72.7275, written
        ' as -72.728, while the northern value keeps its three-digit degree field.
        Assert.Contains("<coordinates>-72.728,041.714</coordinates>", kml)
        ' W000 07.500 gives 7.5/60 = 0.125 west, so a zero-degree western longitude still comes
        ' out negative.
        Assert.Contains("<coordinates>-0.125,051.500</coordinates>", kml)
        ' The call with neither locator nor coordinates goes to the error file as call, date, band
        ' and mode, followed by the reason.
        Assert.Equal("DL1X_Date:02/01/2014 Band:20M Mode:CW ERROR:Position not Found.",
                     File.ReadAllLines(OnlyFile(folder, "*-ERROR.txt")).First())
    End Sub

    <Fact>
    Public Sub CreateKml_LatitudeWithoutLongitudeTakesLocatorOrGoesToErrorFile()
        Dim folder As String = Nothing
        Using main As frmMain = MainFormTests.OpenedMain("<EOH>" & vbCrLf &
                "<QSO_DATE:8>20140315 <CALL:4>K1AA <GRIDSQUARE:6>JN45GE <BAND:3>20M <MODE:2>CW <LAT:11>N041 42.850 <EOR>" & vbCrLf &
                "<QSO_DATE:8>20140315 <CALL:4>K2BB <BAND:3>20M <MODE:2>CW <LAT:11>N041 42.850 <EOR>" & vbCrLf)
            CreateKml(main, folder)
        End Using
        ' The first record's lone LAT is not used as a position; the centre of its locator is
        ' written instead.
        Assert.Contains("<coordinates>8.541667,45.1875</coordinates>", File.ReadAllText(OnlyFile(folder, "*.kml")))
        ' The second record has LAT only and no locator, so it is reported in the error file
        ' rather than placed.
        Assert.StartsWith("K2BB_Date:15/03/2014", File.ReadAllText(OnlyFile(folder, "*-ERROR.txt")))
    End Sub

    <Fact>
    Public Sub CreateKml_NamesFilesAfterTheFilters()
        Dim folder As String = Nothing
        Using main As frmMain = MainFormTests.OpenedMain()
            ' Filtering to one date keeps only the two QSOs of 02/01/2014, one of which has no
            ' position, so both files are written.
            MainFormTests.ApplyFilter(main, "Date", "Equals", "02/01/2014")
            CreateKml(main, folder)
        End Using
        ' The filter text becomes part of the file name with its slashes turned into hyphens,
        ' since a slash cannot appear in a Windows file name.
        Assert.EndsWith(" Date Equals 02-01-2014.kml", OnlyFile(folder, "*.kml"))
        Assert.EndsWith(" Date Equals 02-01-2014-ERROR.txt", OnlyFile(folder, "*.txt"))
    End Sub

End Class
