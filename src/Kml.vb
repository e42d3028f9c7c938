''' <summary>
''' Turns grid locators into decimal latitude and longitude, converts decimal degrees to a
''' degrees-and-minutes string and such strings back, and writes a KML file for Google Earth.
''' WriteFileKml builds the document as a list of text fragments in a fixed order: XML header, icon
''' and balloon styles, camera, home-station placemark, one placemark per dictionary entry, then the
''' closing tags. The style fragments and the placemarks' styleUrl references share the ids MyIcon,
''' MyIconStation and MyStyle, so renaming one side breaks the other. The settings,
''' Globals.FileNameToSave and Globals.PathFileToSave must be set before a file is written.
''' </summary>
Module Kml
    ''' <summary>
    ''' calculates the geographical coordinate of the locator 6 and 8 chars
    ''' </summary>
    ''' <param name="callsign"></param>
    ''' <param name="locator"></param>
    ''' <param name="lLat"></param>
    ''' <param name="lLon"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function LocatorToGridCenter(ByVal callsign As String, ByVal locator As String, ByRef lLat As String, ByRef lLon As String) As Boolean
        Dim [Long] As Single = 0.0
        Dim Lat As Single = 0.0
        'check field's length
        If locator.Length() < 6 Then
            Return False
        End If
        locator = locator.Trim.ToUpper
        ' Each pair narrows the cell: the first letters pick a 20 by 10 degree field, the digits a
        ' 2 by 1 degree square, the next letters a 1/12 by 1/24 degree subsquare. Adding 0.5 to
        ' the last pair puts the point at the centre of the smallest cell, and subtracting 180 and
        ' 90 moves the values into the -180..180 and -90..90 ranges.
        If System.Text.RegularExpressions.Regex.IsMatch(locator, "^[A-R]{2}[0-9]{2}[A-X]{2}$") Then 'Format IK95SP
            ' Example IK95SP: longitude = 8*20 + 9*2 + (18 + 0.5)/12 - 180 = -0.4583, latitude =
            ' 10*10 + 5 + (15 + 0.5)/24 - 90 = 15.6458.
            [Long] = ((Asc(locator.Chars(0)) - 65) * 20) + ((Asc(locator.Chars(2))) - 48) * 2 + (Asc(locator.Chars(4)) - 65 + 0.5) / 12 - 180
            Lat = ((Asc(locator.Chars(1))) - 65) * 10 + (Asc(locator.Chars(3)) - 48) + (Asc(locator.Chars(5)) - 65 + 0.5) / 24 - 90
            ' Single.ToString follows the current culture, so a decimal comma is turned into a
            ' point; CoordConvDMS parses these strings with en-US rules.
            lLon = [Long].ToString.Replace(",", ".")
            lLat = Lat.ToString.Replace(",", ".")
            Return True
        ElseIf System.Text.RegularExpressions.Regex.IsMatch(locator, "^[A-R]{2}[0-9]{2}[A-X]{2}[0-9]{2}$") Then 'JN45GE04
            [Long] = ((Asc(locator.Chars(0)) - 65) * 20) + ((Asc(locator.Chars(2))) - 48) * 2 + (Asc(locator.Chars(4)) - 65 + 0) / 12 + (Asc(locator.Chars(6)) - 48 + 0.5) / 120 - 180
            Lat = ((Asc(locator.Chars(1))) - 65) * 10 + ((Asc(locator.Chars(3))) - 48) + (Asc(locator.Chars(5)) - 65 + 0) / 24 + (Asc(locator.Chars(7)) - 48 + 0.5) / 240 - 90
            lLon = [Long].ToString.Replace(",", ".")
            lLat = Lat.ToString.Replace(",", ".")
            Return True
        ElseIf System.Text.RegularExpressions.Regex.IsMatch(locator, "^[A-R]{2}[0-9]{2}[A-X]{2}[0-9]{2}[A-X]{2}$") Then 'Format JN45GE04JK
            [Long] = ((Asc(locator.Chars(0)) - 65) * 20) + ((Asc(locator.Chars(2))) - 48) * 2 + (Asc(locator.Chars(4)) - 65 + 0) / 12 + (Asc(locator.Chars(6)) - 48 + 0) / 120 + (Asc(locator.Chars(8)) - 65 + 0.5) / 120 / 24 - 180
            Lat = ((Asc(locator.Chars(1))) - 65) * 10 + ((Asc(locator.Chars(3))) - 48) + (Asc(locator.Chars(5)) - 65 + 0) / 24 + (Asc(locator.Chars(7)) - 48 + 0) / 240 + (Asc(locator.Chars(9)) - 65 + 0.5) / 240 / 24 - 90
            lLon = [Long].ToString.Replace(",", ".")
            lLat = Lat.ToString.Replace(",", ".")
            Return True
        Else
            ' Any other shape, such as letters beyond R or X in their positions or a
            ' seven-character string, returns False and leaves lLat and lLon unchanged.
            Return False
        End If
    End Function
    ''' <summary>
    '''  function to convert the geographic coordinates from decimal degrees to DMS 
    ''' </summary>
    ''' <param name="strVal"></param>
    ''' <param name="verse"></param>
    ''' <returns>DMS format</returns>
    ''' <remarks></remarks>
    Public Function CoordConvDMS(ByVal strVal As String, ByVal verse As String) As String
        Dim i As Integer = 0
        Dim nVal As Single
        Dim decimali As String
        Dim pRound As Double
        Dim cardPoint As String
        Dim pDegrees As String = String.Empty
        Dim pMins As Double
        Dim pSeconds As Double
        Dim result As String

        cardPoint = String.Empty

        ' Parsed with en-US rules, so the input must use a decimal point, as LocatorToGridCenter
        ' produces; a comma-formatted value would not be read as a decimal.
        nVal = Single.Parse(strVal, System.Globalization.CultureInfo.GetCultureInfo("en-US").NumberFormat)

        ' Converts decimal value in degrees and minutes

        If verse = "lat" Then
            If nVal > 0 Then cardPoint = "N" Else cardPoint = "S"
        End If
        If verse = "lon" Then
            If nVal > 0 Then cardPoint = "E" Else cardPoint = "W"
        End If

        i = Math.Truncate(nVal) ' Takes truncated value before the decimal (works with positive/ negative values)
        ' Negative input gives negative minutes and seconds here; Math.Abs below strips the sign,
        ' since the direction letter already carries it.
        pMins = Math.Truncate((nVal - Decimal.Truncate(nVal)) * 60) ' Takes truncated value after the decimal
        pSeconds = ((nVal - Decimal.Truncate(nVal)) * 60 - pMins) * 60 ' Some elementary maths


        ' Minutes and seconds are recombined into decimal minutes, so the result is degrees plus
        ' decimal minutes. Example: 45.5 with lat gives i = 45, pMins = 30, pSeconds = 0 and
        ' returns N45 30; -12.25 with lon returns W12 15.
        pRound = Math.Round(((pMins * 60) + pSeconds) / 60, 4) ' Rounds of the value

        pDegrees = Math.Abs(i).ToString
        decimali = Math.Abs(pRound).ToString(System.Globalization.CultureInfo.CreateSpecificCulture("en-US"))

        result = cardPoint & pDegrees & " " & decimali
        Return result
    End Function

    ''' <summary>
    ''' Reverses the degrees-and-minutes form: the input is a direction letter with degrees, a
    ''' space, and minutes with three decimals; the output is signed decimal degrees with three
    ''' decimals. Example: N045 30.000 gives 045.500 and S045 30.000 gives -45.500.
    ''' </summary>
    Public Function CoordConvAdifToKml(ByVal cAdif As String) As String
        Dim coordFull As String = String.Empty 'intermediate variable that stores the coordinate
        Dim coordSx As String 'final variable that stores the coordinate converted for kml format 
        Dim coordDx As Integer
        Dim coord As String()
        ' Split with no arguments splits on whitespace; input without a space makes coord(1)
        ' throw.
        coord = cAdif.Split


        ' Drops the direction letter and keeps the degree digits as text, leading zeros included
        ' unless the sign step below reformats them.
        coordFull = coord(0).Substring(1, coord(0).Length - 1)

        'negative coordinate calculation; the sign is prefixed, since negating 0 would drop it
        If coord(0).StartsWith("S") Or coord(0).StartsWith("W") Then
            coordFull = "-" & CDbl(coordFull)
        End If

        ' Removing the point gives thousandths of a minute and dividing by 60 gives thousandths of
        ' a degree, so the minutes must have exactly three decimals. Example: 12.345 gives 12345 /
        ' 60 = 205.75, rounded to 206; 5.000 gives 83, padded to 083 below.
        coordDx = CInt(coord(1).Replace(".", "") / 60)
        ' From 59.970 minutes the rounding reaches 1000, which carries into the degree.
        If coordDx = 1000 Then
            coordDx = 0
            ' Example S045 59.970: 59970 / 60 = 999.5 rounds to 1000, so the result becomes
            ' -46.000.
            coordFull = If(coordFull.StartsWith("-"), "-", "") & (Math.Abs(CDbl(coordFull)) + 1)
        End If

        coordSx = coordFull + "." + coordDx.ToString("000")
        Return coordSx
    End Function

    ''' <summary>
    ''' write the file KML for Google Earth
    ''' </summary>
    ''' <param name="FileTxt"></param>
    ''' <remarks></remarks>
    Public Sub WriteFileKml(ByRef FileTxt As Dictionary(Of String, String))
        Dim rec As String() = Nothing
        Dim ListQsoOk As New ArrayList
        Dim i% = 0

        'sw object
        Dim sw As System.IO.StreamWriter = Nothing
        Dim line As String = String.Empty

        'add necessary section to form the kml file
        ListQsoOk.Add(Kml.GetHeaderKml)
        ListQsoOk.Add(Kml.GetIcon)
        ListQsoOk.Add(Kml.GetIconStation)
        ListQsoOk.Add(Kml.GetStyle)
        ListQsoOk.Add(Kml.GetCamera)
        ListQsoOk.Add(Kml.GetStation)

        'create file
        For Each Fil As KeyValuePair(Of String, String) In FileTxt
            ' Each value holds name, latitude, longitude and description split by '_', then extra
            ' description lines; fewer than four parts throws. A bare & would make the file invalid
            ' XML, so in every part it becomes "e".
            rec = Fil.Value.Replace("&", "e").Split("_"c)
            ' Commas become points because inside coordinates KML uses the comma to separate
            ' longitude from latitude.
            If rec(1).Contains(",") Then
                rec(1) = rec(1).Replace(",", ".")
            End If
            If rec(2).Contains(",") Then
                rec(2) = rec(2).Replace(",", ".")
            End If

            ListQsoOk.Add("<Placemark>")
            ListQsoOk.Add("<name>" + rec(0) + "</name>")
            ListQsoOk.Add("<description>")

            ' rec(3) opens the description and every part from index 4 on is appended with its own
            ' br tag, so a value with exactly four parts gives a single line.
            ListQsoOk.Add(rec(3))
            ListQsoOk.Add("<br/>")

            For i = 4 To rec.Count - 1
                ListQsoOk.Add(rec(i) + "<br/>")
            Next

            ListQsoOk.Add("</description>")
            ListQsoOk.Add("<styleUrl>#MyStyle</styleUrl>")
            ListQsoOk.Add("<styleUrl>#MyIcon</styleUrl>")
            ListQsoOk.Add("<Point>")
            ' KML expects longitude before latitude, so rec(2) comes first.
            ListQsoOk.Add("<coordinates>" + rec(2) + "," + rec(1) + "</coordinates>")
            ListQsoOk.Add("</Point>")
            ListQsoOk.Add("</Placemark>" + vbNewLine)
        Next
        ListQsoOk.Add(GetEndFileKml())

        If System.IO.File.Exists(Globals.PathFileToSave + "\" + Globals.FileNameToSave + ".kml") Then
            System.IO.File.Delete(Globals.PathFileToSave + "\" + Globals.FileNameToSave + ".kml")
        End If

        ' CreateText writes UTF-8, matching the encoding declared in GetHeaderKml, and throws if
        ' the PathFileToSave folder does not exist.
        sw = System.IO.File.CreateText(Globals.PathFileToSave + "\" + Globals.FileNameToSave + ".kml")
        For Each line In ListQsoOk
            sw.WriteLine(line)
        Next
        sw.Close()
        MessageBox.Show("File xml create.", "INFO")
    End Sub

    ''' <summary>
    ''' Defines style MyIcon, referenced by every QSO placemark; its image is the MarkerIcon setting
    ''' inserted as-is into href, scaled to 0.7.
    ''' </summary>
    Private Function GetIcon() As String
        Dim header As String
        header = "<Style id=" + Chr(34) + "MyIcon" + Chr(34) + ">" + System.Environment.NewLine
        header += "<IconStyle>" + System.Environment.NewLine
        header += "<scale>0.7</scale>"
        header += "<Icon>" + System.Environment.NewLine
        header += "<href>" + Settings.gGetSetting("MarkerIcon") + "</href>" + System.Environment.NewLine
        header += "</Icon>" + System.Environment.NewLine
        header += "</IconStyle>" + System.Environment.NewLine
        header += "</Style>" + System.Environment.NewLine
        Return header
    End Function

    ''' <summary>
    ''' Set Icon Of Station
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetIconStation() As String
        ' Defines MyIconStation, referenced by the placemark from GetStation, with the HomeIcon
        ' setting as its image.
        Dim header As String
        header = "<Style id=" + Chr(34) + "MyIconStation" + Chr(34) + ">" + System.Environment.NewLine
        header += "<IconStyle>" + System.Environment.NewLine
        header += "<Icon>" + System.Environment.NewLine
        header += "<href>" + Settings.gGetSetting("HomeIcon") + "</href>" + System.Environment.NewLine
        header += "</Icon>" + System.Environment.NewLine
        header += "</IconStyle>" + System.Environment.NewLine
        header += "</Style>" + System.Environment.NewLine
        Return header
    End Function

    ''' <summary>
    ''' Camera Location in Google Earth
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetCamera() As String
        ' A fixed LookAt view written into every file regardless of where the placemarks lie; the
        ' gx prefix resolves through the namespace declared in GetHeaderKml.
        Dim camera As String = String.Empty
        camera = "<LookAt>" + System.Environment.NewLine
        camera += "<longitude>12.458383</longitude>" + System.Environment.NewLine
        camera += "<latitude>41.854167</latitude>" + System.Environment.NewLine
        camera += "<altitude>3000000</altitude>" + System.Environment.NewLine
        camera += "<heading>10.200</heading>" + System.Environment.NewLine
        camera += "<tilt>0</tilt>" + System.Environment.NewLine
        camera += "<range>2339536.889500138</range>" + System.Environment.NewLine
        camera += "<gx:altitudeMode>relativeToSeaFloor</gx:altitudeMode>" + System.Environment.NewLine
        camera += "</LookAt>" + System.Environment.NewLine
        Return camera
    End Function

    ''' <summary>
    ''' Get Style
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetStyle() As String
        Dim style As String = String.Empty
        ' Balloon template shared through #MyStyle; Google Earth fills $[name] and $[description]
        ' from each placemark, and the CDATA section keeps the HTML tags from being parsed as KML.
        style = "<Style id=" + Chr(34) + "MyStyle" + Chr(34) + ">" + vbNewLine
        style += "<BalloonStyle>" + vbNewLine
        style += "<text>" + vbNewLine
        style += "<![CDATA[" + vbNewLine
        style += "<b><font face=" + Chr(34) + "Comics Sans MS" + Chr(34) + " size=" + Chr(34) + "+2" + Chr(34) + ">$[name]</font></b>" + vbNewLine
        style += "<br/><br/>" + vbNewLine
        style += "<font face=" + Chr(34) + "Comics Sans MS" + Chr(34) + ">$[description]</font>" + vbNewLine
        style += "<br/><br/>" + vbNewLine
        style += "]]>" + vbNewLine
        style += "</text>" + vbNewLine
        style += "</BalloonStyle>" + vbNewLine
        style += "</Style>" + vbNewLine
        Return style
    End Function

    ''' <summary>
    ''' set namespace xml and header file kml
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetHeaderKml() As String
        Dim header As String = String.Empty

        header = "<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "UTF-8" + Chr(34) + "?>" + vbNewLine
        header += "<kml xmlns=" + Chr(34) + "http://www.opengis.net/kml/2.2" + Chr(34) + vbNewLine
        header += "xmlns:gx=" + Chr(34) + "http://www.google.com/kml/ext/2.2" + Chr(34) + vbNewLine
        header += "xmlns:kml=" + Chr(34) + "http://www.opengis.net/kml/2.2" + Chr(34) + vbNewLine
        header += "xmlns:atom=" + Chr(34) + "http://www.w3.org/2005/atom" + Chr(34) + ">" + vbNewLine
        header += "<Document xml:lang=" + Chr(34) + "EN" + Chr(34) + ">" + vbNewLine
        ' FileNameToSave must be set before this runs, since it becomes part of the Document name.
        header += "<name>ELRAVIK " + Globals.FileNameToSave + "</name>" + vbNewLine
        Return header
    End Function

    Public Function GetEndFileKml() As String
        Dim endFile As String = String.Empty
        endFile = "</Document>" + vbNewLine
        endFile += "</kml>"
        Return endFile
    End Function

    ''' <summary>
    ''' set format Kml Station location
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetStation() As String
        Dim formatStation As String = String.Empty
        ' Callsign, latitude and longitude must all be non-empty; otherwise the user is warned and
        ' an empty string is returned, which WriteFileKml writes as a blank line.
        If Settings.gGetSetting("MyCallsign") <> "" And Settings.gGetSetting("MyLatitude") <> "" And Settings.gGetSetting("MyLongitude") <> "" Then
            formatStation = "<Placemark>" + vbNewLine
            formatStation += "<name>" + Settings.gGetSetting("MyCallsign") + "</name>" + vbNewLine
            formatStation += "<description>" + Settings.gGetSetting("MyDescription").Replace("&", "e") + "</description>" + vbNewLine
            formatStation += "<styleUrl>#MyStyle</styleUrl>" + vbNewLine
            formatStation += "<styleUrl>#MyIconStation</styleUrl>" + vbNewLine
            formatStation += "<Point>" + vbNewLine
            ' The stored coordinates are inserted as text, so they must already use a decimal
            ' point and are placed in KML order, longitude first.
            formatStation += "<coordinates>" + Settings.gGetSetting("MyLongitude") + "," + Settings.gGetSetting("MyLatitude") + "</coordinates>" + vbNewLine
            formatStation += "</Point>" + vbNewLine
            formatStation += "</Placemark>" + vbNewLine
        Else
            MessageBox.Show("The details of your station will not be added", "ATTENTION")
            Return formatStation
        End If

        Return formatStation
    End Function

End Module
