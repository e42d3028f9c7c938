''' <summary>
''' Tests the program's shared routines directly, without forms: ADIF parsing, locator and
''' coordinate conversion, KML writing and the XML settings store. Parse writes text to a temporary
''' log, runs Adif.GetListQsoFromAdif under a ModalAnswerer, and hands back the captions of any
''' message boxes. That lets a test tell a clean parse from one that reported an error. Parsed QSOs
''' come back as semicolon-joined strings of eleven fields in the grid's column order.
''' </summary>
Public Class RuleTests

    Private Shared Function Parse(text As String, ByRef captions As List(Of String)) As List(Of String)
        Using answerer As New ModalAnswerer()
            ' Assigning to the function name sets the return value while the Using block is still
            ' running, so the captions are read before the answerer is disposed.
            Parse = Adif.GetListQsoFromAdif(MainFormTests.WriteLog(text))
            captions = answerer.Captions
        End Using
    End Function

    <Fact>
    Public Sub Adif_RecordsSpanLinesKeepEmptyColumnsAcceptLowercaseAndDropTrailingText()
        Dim captions As List(Of String) = Nothing
        Dim list = Parse("header" & vbCrLf & "<eoh>" & vbCrLf &
                         "<QSO_DATE:8>20140315 <CALL:5>ik2ab" & vbCrLf & "<BAND:3>20M <LON:11>E008 32.500 <EOR>" & vbCrLf &
                         "<qso_date:8>20131201 <call:4>w1aw <gridsquare:6>fn31pr <eor>" & vbCrLf &
                         "<QSO_DATE:8>20120101 <CALL:4>K1AA", captions)
        ' A record may span lines and its tags may be lowercase. Calls and locators come out in
        ' uppercase, absent fields stay as empty slots between semicolons, and the trailing record
        ' without EOR is dropped.
        Assert.Equal({"15/03/2014;IK2AB;;20M;;;;;;;E008 32.500", "01/12/2013;W1AW;FN31PR;;;;;;;;"}, list)
        Assert.Empty(captions)
        ' Without an EOH line, no record is read at all.
        Assert.Empty(Parse("<QSO_DATE:8>20140315 <CALL:5>IK2AB <EOR>" & vbCrLf, captions))
    End Sub

    <Fact>
    Public Sub Adif_MissingFileAndBadDateShowErrorAndReturnNothing()
        Dim captions As List(Of String)
        Using answerer As New ModalAnswerer()
            ' A path to a file that does not exist yields Nothing and an ERROR box.
            Assert.Null(Adif.GetListQsoFromAdif(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".adi")))
            captions = answerer.Captions
        End Using
        Assert.Equal({"ERROR"}, captions)
        Assert.Null(Parse("<EOH>" & vbCrLf & "<QSO_DATE:6>201403 <CALL:4>W1AW <EOR>" & vbCrLf, captions))
        Assert.Equal({"UNANDLED ERROR"}, captions)
    End Sub

    <Fact>
    Public Sub Kml_LocatorToGridCenterFor6810AndLowercaseElseFalseAndUnchanged()
        ' Each case gives the locator, the expected latitude and the expected longitude. The 8-
        ' and 10-character forms narrow the same square, so the centre moves slightly away from
        ' 45.1875,8.541667.
        For Each c In {({"JN45GE", "45.1875", "8.541667"}), ({"jn45ge", "45.1875", "8.541667"}),
                       ({"JN45GE04", "45.185417", "8.504167"}), ({"JN45GE04JK", "45.185156", "8.503299"})}
            Dim lat As String = Nothing, lon As String = Nothing
            Assert.True(LocatorToGridCenter("", c(0), lat, lon))
            ' The centre comes back as invariant-culture text and is compared to five decimal
            ' places.
            Assert.Equal(CDbl(c(1)), Double.Parse(lat, Globalization.CultureInfo.InvariantCulture), 5)
            Assert.Equal(CDbl(c(2)), Double.Parse(lon, Globalization.CultureInfo.InvariantCulture), 5)
        Next
        ' All of these return False: a four- or five-character locator, an unknown field pair, an
        ' odd seventh character, and letters where digits belong.
        For Each bad In {"JN45", "JN45G", "ZZ45GE", "JN45GE0", "JN45GEXX"}
            Dim lat As String = "1", lon As String = "2"
            Assert.False(LocatorToGridCenter("", bad, lat, lon))
            ' On failure, the caller's latitude and longitude are left as they were.
            Assert.Equal({"1", "2"}, {lat, lon})
        Next
    End Sub

    <Fact>
    Public Sub Kml_CoordinateConversionsForEachHemisphere()
        ' ADIF degrees and minutes become decimal degrees to three places. N045 11.250 is 45 +
        ' 11.25/60 = 45.1875, written as 045.188; south and west values turn negative and lose the
        ' leading zero.
        Assert.Equal({"045.188", "-33.867", "151.208", "-72.728"},
                     {CoordConvAdifToKml("N045 11.250"), CoordConvAdifToKml("S033 52.000"), CoordConvAdifToKml("E151 12.500"), CoordConvAdifToKml("W072 43.650")})
        ' The reverse conversion: -33.75 splits into 33 degrees and 0.75 × 60 = 45 minutes south,
        ' and a zero takes the south or west letter.
        Assert.Equal({"N45 11.25", "S33 45", "E151 30", "W72 15", "S0 0", "W0 0"},
                     {CoordConvDMS("45.1875", "lat"), CoordConvDMS("-33.75", "lat"), CoordConvDMS("151.5", "lon"),
                      CoordConvDMS("-72.25", "lon"), CoordConvDMS("0", "lat"), CoordConvDMS("0", "lon")})
    End Sub

    <Fact>
    Public Sub Kml_WriteFileKmlWithoutStationWarnsAndWritesPlacemarks()
        Dim saved As String = PathFileToSave
        PathFileToSave = NewFolder()
        FileNameToSave = "rules"
        ' Without a settings file there is no station, which raises the ATTENTION box before the
        ' INFO box.
        File.Delete(gFileSettings)
        Try
            Using answerer As New ModalAnswerer()
                ' Each dictionary value holds the name, latitude, longitude, DXCC text and then
                ' one date-band-mode entry per QSO, separated by underscores; the coordinates use
                ' decimal commas.
                WriteFileKml(New Dictionary(Of String, String) From {{"K1AA", "K1AA_45,5_9,25_Dxcc:1 - TRINIDAD & TOBAGO_01/01/2014 20M CW_02/01/2014 40M SSB"}})
                Assert.Equal({"ATTENTION", "INFO"}, answerer.Captions)
            End Using
            ' The file is named from FileNameToSave and written in the PathFileToSave folder.
            Dim kml As String = File.ReadAllText(IO.Path.Combine(PathFileToSave, "rules.kml"))
            ' No station placemark is written, only the one for the call.
            Assert.Single(Text.RegularExpressions.Regex.Matches(kml, "<Placemark>"))
            Assert.Contains("Dxcc:1 - TRINIDAD e TOBAGO", kml)
            Assert.Contains("01/01/2014 20M CW<br/>", kml)
            Assert.Contains("02/01/2014 40M SSB<br/>", kml)
            ' Decimal commas become points, and longitude is written first.
            Assert.Contains("<coordinates>9.25,45.5</coordinates>", kml)
        Finally
            PathFileToSave = saved
        End Try
    End Sub

    <Fact>
    Public Sub Settings_MissingFileApostropheKeysUpdateAndAppend()
        File.Delete(gFileSettings)
        Try
            ' A missing settings file reads as empty for any key.
            Assert.Equal("", gGetSetting("MyCallsign"))
            gSetSetting("O'Brien", "1")
            ' Setting an existing key, here one containing an apostrophe, updates its value
            ' instead of adding a row, as the count of two shows.
            gSetSetting("O'Brien", "2")
            gSetSetting("Other", "3")
            Assert.Equal({"2", "3"}, {gGetSetting("O'Brien"), gGetSetting("Other")})
            Assert.Equal(2, Xml.Linq.XDocument.Load(gFileSettings).Root.Elements().Count())
            File.WriteAllText(gFileSettings, "<NewDataSet><Settings><Key>K</Key><Value>1</Value></Settings><Settings><Key>K</Key><Value>2</Value></Settings></NewDataSet>")
            ' When a key appears twice, setting it appends a third row, and reading it then gives
            ' an empty string.
            gSetSetting("K", "3")
            Assert.Equal(3, Xml.Linq.XDocument.Load(gFileSettings).Root.Elements().Count())
            Assert.Equal("", gGetSetting("K"))
        Finally
            ' The program never writes a file without the window position, which its start reads.
            File.Delete(gFileSettings)
        End Try
    End Sub

End Class
