' Loads an amateur-radio ADIF log into a grid, lets the user narrow it with stacked filters, and
' writes the visible rows out as a KML file plus an error text file. Opening a file parses it into
' the shared listQso and copies it into filteredQso, which every filter then narrows in place.
' UpdateCombo and ComboValueUpdate rebuild the filter combos from filteredQso, and FillGrid
' redraws the grid from it. btnCreate_Click reads the grid rows, not the lists, so what is written
' follows the current filter and sort. Form position and icon paths persist through gGetSetting
' and gSetSetting.
Imports System.IO

Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "ADIF TO GOOGLE EARTH v." + My.Application.Info.Version.ToString()

        ' With a settings file, the saved position is restored. Without one (first run), the
        ' current position and default icon paths under the startup folder are stored instead.
        If (File.Exists(gFileSettings) = True) Then
            ' The stored values are converted implicitly to the Integer arguments of Point.
            Me.Location = New Point(gGetSetting("mainFormX"), gGetSetting("mainFormY"))
        Else
            gSetSetting("MainFormX", Me.Location.X)
            gSetSetting("MainFormY", Me.Location.Y)
            gSetSetting("HomeIcon", Application.StartupPath + "\Icon\Home\" + "Home.png")
            gSetSetting("MarkerIcon", Application.StartupPath + "\Icon\Marker\" + "PaddleRed.png")
        End If

        ' GridDrawCustomHeaderColumns reads BackColor, ForeColor, Font and Alignment from this
        ' same style, so changing them here restyles the owner-drawn headers.
        With Me.Grid.ColumnHeadersDefaultCellStyle
            .Alignment = DataGridViewContentAlignment.MiddleCenter
            .BackColor = Color.DarkRed
            .ForeColor = Color.Gold
            ' A Font cannot be modified, so a new one keeps the family and size and ORs Bold into
            ' the existing style.
            .Font = New Font(.Font.FontFamily, .Font.Size, .Font.Style Or FontStyle.Bold, GraphicsUnit.Point)
        End With

        ' The folder saved in Setup, if any, is where the files go.
        If gGetSetting("DestinationFolder") <> String.Empty Then PathFileToSave = gGetSetting("DestinationFolder")
        ' btnCreate_Click writes both output files into PathFileToSave, so the folder must exist
        ' before then.
        If Not Directory.Exists(PathFileToSave) Then
            Directory.CreateDirectory(PathFileToSave)
        End If

    End Sub

    Private Sub mnuOpenFileAdif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenFileAdif.Click


        Dim openFileDialog As New OpenFileDialog()

        ' Only .adi files are offered, and only one can be chosen.
        openFileDialog.Filter = "Adif Files|*.adi"
        openFileDialog.Title = "Select a Adif File"
        openFileDialog.Multiselect = False


        ' Cancel returns before anything changes, so the previous list, grid and filters stay as
        ' they were.
        If openFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Dim listRead As List(Of String) = Adif.GetListQsoFromAdif(openFileDialog.FileName)
            ' A file the parser rejects (it has shown its error box) ends the click like Cancel.
            If listRead Is Nothing Then Return
            ' listQso keeps the full parsed log, and filteredQso is the working copy that filters
            ' cut down. Each record is one ";"-separated string: 0 date, 1 callsign, 2 locator, 3
            ' band, 4 mode, 5 country, 6 dxcc, 7 state, 8 county, 9 latitude, 10 longitude.
            listQso = listRead
        Else
            Return
        End If

        ssLabel.Text = "Start..."

        ' Refilling from listQso drops any filter applied to a previously loaded file.
        filteredQso.Clear()
        filteredQso.AddRange(listQso)

        UpdateCombo(filteredQso)
        FillGrid(filteredQso)

        ' Must run after FillGrid, which is what writes the row count into txtGridQso.
        txtTotQso.Text = txtGridQso.Text

        ssLabel.Text = "Ready..."

    End Sub

    ''' <summary>
    ''' Builds one dictionary entry per callsign from the grid rows. The first row for a callsign
    ''' gives "call_lat_lon_Dxcc:dxcc - country_date band mode", and each later row appends "_date
    ''' band mode". Example: three rows for one call in grid order make "call_lat_lon_Dxcc:…_d1 b1
    ''' m1_d2 b2 m2_d3 b3 m3". Rows with neither coordinates nor locator go to listError and add no
    ''' key, so the next row for that callsign is treated as a first row again.
    ''' </summary>
    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click

        Dim dictKmlData As New Dictionary(Of String, String)
        Dim listError As New List(Of String)

        Dim strWork As String = String.Empty
        Dim strLatitude As String = String.Empty
        Dim strLongitude As String = String.Empty

        Dim foundError As Boolean = False

        For Each Riga As DataGridViewRow In Grid.Rows

            ' Cell 1 is the callsign, so the key groups all contacts with one station.
            If (dictKmlData.ContainsKey(Riga.Cells(1).Value.ToString()) = False) Then

                strWork = Riga.Cells(1).Value.ToString & "_"

                'COORDINATE LONGITUDE - LATITUDE
                If (Riga.Cells(9).Value.ToString <> String.Empty And Riga.Cells(10).Value.ToString <> String.Empty) Then
                    ' The coordinates come from cells 9 (latitude) and 10 (longitude) after
                    ' conversion to KML form.
                    strLatitude = CoordConvAdifToKml(Riga.Cells(9).Value.ToString)
                    strLongitude = CoordConvAdifToKml(Riga.Cells(10).Value.ToString)
                Else
                    ' "000.0" is the marker the next test looks for, meaning no usable coordinate.
                    strLatitude = "000.0"
                    strLongitude = "000.0"
                End If

                ' Either value equal to "000.0", whether set just above or returned by
                ' CoordConvAdifToKml, sends the row to the locator fallback.
                If (strLatitude = "000.0" Or strLongitude = "000.0") Then  'NO COORDINATE FOUND, USE LOCATOR

                    If (Riga.Cells(2).Value.ToString <> String.Empty) Then

                        ' The centre of the locator's square fills strLatitude and strLongitude.
                        LocatorToGridCenter(Riga.Cells(1).Value.ToString, Riga.Cells(2).Value.ToString, strLatitude, strLongitude)
                        ' The position written is the computed locator centre, not cells 9 and 10.
                        strWork += strLatitude + "_"
                        strWork += strLongitude + "_"

                    Else  'NO LOCATOR - WRITE ERROR FILE
                        ' An error line reads "call_Date:… Band:… Mode:… ERROR:Position not
                        ' Found.", and strWork already holds "call_" at this point.
                        strWork = strWork & "Date:" & Riga.Cells(0).Value.ToString & " Band:" & Riga.Cells(3).Value.ToString & " Mode:" & Riga.Cells(4).Value.ToString
                        strWork = strWork + " ERROR:Position not Found."
                        listError.Add(strWork)
                        ' strWork is cleared and foundError set so the block below skips adding
                        ' this row to the dictionary.
                        strWork = String.Empty
                        foundError = True
                    End If
                Else
                    ' Same conversion as strLatitude and strLongitude above.
                    strWork += CoordConvAdifToKml(Riga.Cells(9).Value.ToString) + "_"
                    ' Latitude comes before longitude in the value string, the same order as the
                    ' locator branch.
                    strWork += CoordConvAdifToKml(Riga.Cells(10).Value.ToString) + "_"
                End If

                If foundError = False Then
                    ' The Dxcc part joins cell 6 (dxcc) and cell 5 (country) with " - ".
                    strWork += ("Dxcc:") & Riga.Cells(6).Value.ToString + " - " + Riga.Cells(5).Value.ToString & "_"
                    strWork += Riga.Cells(0).Value.ToString + " " + Riga.Cells(3).Value.ToString + " " + Riga.Cells(4).Value.ToString 'add qso on write
                    dictKmlData.Add(Riga.Cells(1).Value.ToString, strWork)
                End If

            Else

                'add coord on write 
                strWork = "_" + Riga.Cells(0).Value.ToString + " " + Riga.Cells(3).Value.ToString + " " + Riga.Cells(4).Value.ToString 'add qso on write
                ' Later rows add only their contact details. The position and Dxcc text stay those
                ' of the first row in the grid's current sort order.
                dictKmlData(Riga.Cells(1).Value.ToString) += strWork

            End If

            ' Both are reset per row so one row's error or text cannot leak into the next.
            strWork = String.Empty
            foundError = False

        Next

        Dim nameFile As String = String.Empty

        ' filterQso ends every description with "-", so the last character is cut, and "/" from
        ' date values is replaced because it cannot appear in a file name. Example: "Band Equals
        ' 20M-Mode Equals SSB-" becomes "Band Equals 20M-Mode Equals SSB". With no filter the
        ' suffix is "ALL".
        If (txtFilterApply.Text.Length > 1) Then
            nameFile = txtFilterApply.Text.Substring(0, txtFilterApply.TextLength - 1).Replace("/", "-")
        Else
            nameFile = "ALL"
        End If

        ' The name is day, month, year, a space, hour, minutes, seconds, a space, then the filter
        ' suffix. With a Date, "hh" is formatted as a 12-hour value.
        FileNameToSave = Format$(Now, "dd") + Format$(Now, "MM") + Format$(Now, "yyyy") _
                            + " " _
                            + Format$(Now, "hh") + Format$(Now, "mm") + Format$(Now, "ss") _
                            + " " + nameFile

        Dim writerError As StreamWriter = Nothing
        ' The error file is created on every run, even when listError is empty, and it shares the
        ' KML's base name.
        writerError = File.CreateText(PathFileToSave + "\" + FileNameToSave + "-ERROR.txt")

        For i As Integer = 0 To listError.Count - 1
            ' Two extra line breaks follow each error line, leaving blank lines between entries.
            writerError.Write(listError.Item(i) + Environment.NewLine)
            writerError.Write(Environment.NewLine + Environment.NewLine)
        Next

        writerError.Close()

        ' The KML is written only after the error file has been closed.
        WriteFileKml(dictKmlData)

    End Sub

    Private Sub mnuSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSetup.Click
        frmSetup.ShowDialog()
    End Sub

    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        ' The combos are rebuilt from the narrowed filteredQso, so a further filter can offer only
        ' values still present.
        filterQso()
        UpdateCombo(filteredQso)
        FillGrid(filteredQso)
    End Sub

    ''' <summary>
    ''' Each call narrows filteredQso, not listQso, so successive filters stack until "ALL" restores
    ''' the full log and clears the description.
    ''' </summary>
    Private Sub filterQso()

        Dim fieldSelected As Object = cboFields.SelectedItem

        If fieldSelected = "ALL" Then
            filteredQso.Clear()
            filteredQso.AddRange(listQso)
            txtFilterApply.Text = String.Empty
            Return
        End If

        If (fieldSelected = "Band" OrElse _
            fieldSelected = "Callsign" OrElse _
            fieldSelected = "Country" OrElse _
            fieldSelected = "County" OrElse _
            fieldSelected = "Date" OrElse _
            fieldSelected = "Dxcc" OrElse _
            fieldSelected = "Locator" OrElse _
            fieldSelected = "Mode" OrElse _
            fieldSelected = "State") Then
            ' The field choice only selects this path. CompareString matches the value followed by
            ' ";" anywhere in the whole record string.
            CompareString(cboValue.SelectedItem & ";")
            ' The appended description, ending in "-", is what btnCreate_Click turns into the
            ' file-name suffix.
            txtFilterApply.Text += fieldSelected & " " & cboOperators.SelectedItem & " " & cboValue.SelectedItem & "-"
        ElseIf (fieldSelected = "Day") Then
            ' Day, Month and Year compare one part of the date field through CompareDay.
            CompareDay("Day", cboValue.SelectedItem)
            txtFilterApply.Text += "Day " & cboOperators.SelectedItem & " " & cboValue.SelectedItem & "-"
        ElseIf (fieldSelected = "Month") Then
            CompareDay("Month", cboValue.SelectedItem)
            txtFilterApply.Text += "Month " & cboOperators.SelectedItem & " " & cboValue.SelectedItem & "-"
        ElseIf (fieldSelected = "Year") Then
            CompareDay("Year", cboValue.SelectedItem)
            txtFilterApply.Text += "Year " & cboOperators.SelectedItem & " " & cboValue.SelectedItem & "-"
        End If

    End Sub

    ''' <summary>
    ''' Splits the date field on "/" as day/month/year, matching the Substring offsets used in
    ''' ComboValueUpdate (0,2 / 3,2 / 6,4). Major and Minor compare strings, so values must be
    ''' zero-padded to the same width: "09" &lt; "10" holds, "9" &lt; "10" does not. A record with
    ''' no date has no day, month or year, so it is left out.
    ''' </summary>
    Private Sub CompareDay(period As String, value As String)

        Dim listTmp As New List(Of String)
        Dim fields() As String = Nothing

        ' An operator other than these four, such as "ALL", matches nothing, so filteredQso ends
        ' up empty.
        Select Case cboOperators.SelectedItem

            Case "Equals"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) = String.Empty Then Continue For
                    ' The date splits on "/" into parts 0 (day), 1 (month) and 2 (year), matching
                    ' the dd/mm/yyyy layout.
                    fields = fields(0).Split("/")
                    If (period = "Day" And fields(0) = value) Then listTmp.Add(item)
                    If (period = "Month" And fields(1) = value) Then listTmp.Add(item)
                    If (period = "Year" And fields(2) = value) Then listTmp.Add(item)
                Next
            Case "Not Equals"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) = String.Empty Then Continue For
                    fields = fields(0).Split("/")
                    If (period = "Day" And fields(0) <> value) Then listTmp.Add(item)
                    If (period = "Month" And fields(1) <> value) Then listTmp.Add(item)
                    If (period = "Year" And fields(2) <> value) Then listTmp.Add(item)
                Next
            Case "Major"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) = String.Empty Then Continue For
                    fields = fields(0).Split("/")
                    If (period = "Day" And fields(0) > value) Then listTmp.Add(item)
                    If (period = "Month" And fields(1) > value) Then listTmp.Add(item)
                    If (period = "Year" And fields(2) > value) Then listTmp.Add(item)
                Next
            Case "Minor"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) = String.Empty Then Continue For
                    fields = fields(0).Split("/")
                    If (period = "Day" And fields(0) < value) Then listTmp.Add(item)
                    If (period = "Month" And fields(1) < value) Then listTmp.Add(item)
                    If (period = "Year" And fields(2) < value) Then listTmp.Add(item)
                Next
        End Select

        ' The list is refilled in place, so everything holding filteredQso sees the narrowed
        ' result.
        filteredQso.Clear()
        filteredQso.AddRange(listTmp)

    End Sub


    ''' <summary>
    ''' Equals keeps records that contain the value, and Not Equals keeps those that don't. Any
    ''' other operator leaves listTmp empty and empties filteredQso.
    ''' </summary>
    Private Sub CompareString(value As String)

        Dim listTmp As New List(Of String)

        Select Case cboOperators.SelectedItem

            Case "Equals"
                For Each item As String In filteredQso
                    If item.Contains(value) = True Then listTmp.Add(item)
                Next
            Case "Not Equals"
                For Each item As String In filteredQso
                    If item.Contains(value) = False Then listTmp.Add(item)
                Next
        End Select

        filteredQso.Clear()
        filteredQso.AddRange(listTmp)

    End Sub

    ''' <summary>
    ''' Resets the field combo to its fixed list with "ALL" selected. Setting SelectedIndex raises
    ''' cboFields_SelectedIndexChanged, which also runs ComboValueUpdate.
    ''' </summary>
    Private Sub UpdateCombo(ByRef list As List(Of String))

        cboFields.Items.Clear()
        cboOperators.Items.Clear()

        cboFields.Items.Add("ALL")
        cboFields.Items.Add("Band")
        cboFields.Items.Add("Callsign")
        cboFields.Items.Add("Country")
        cboFields.Items.Add("County")
        cboFields.Items.Add("Date")
        cboFields.Items.Add("Day")
        cboFields.Items.Add("Dxcc")
        cboFields.Items.Add("Locator")
        cboFields.Items.Add("Mode")
        cboFields.Items.Add("Month")
        cboFields.Items.Add("State")
        cboFields.Items.Add("Year")

        cboOperators.Items.Add("ALL")
        cboFields.SelectedIndex = 0
        cboOperators.SelectedIndex = 0

        ComboValueUpdate(cboFields.SelectedItem)

    End Sub

    ''' <summary>
    ''' Rebuilds the operator list and fills cboValue with each distinct non-empty value of the
    ''' chosen field found in filteredQso. Major and Minor are offered only for Day, Month and Year,
    ''' the fields CompareDay compares.
    ''' </summary>
    Private Sub ComboValueUpdate(ByVal comboFieldsValue As String)

        Dim fields() As String = Nothing

        cboValue.Items.Clear()
        cboOperators.Items.Clear()

        cboOperators.Items.Add("ALL")
        cboOperators.Items.Add("Equals")
        cboOperators.Items.Add("Not Equals")

        Select Case comboFieldsValue

            ' "ALL" offers a single "ALL" value and only the basic operators.
            Case "ALL"
                cboValue.Items.Add("ALL")
                cboValue.SelectedIndex = 0
                Return

            Case "Day"
                cboOperators.Items.Add("Major")
                cboOperators.Items.Add("Minor")
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    ' AndAlso matters here: it skips records with an empty date before Substring,
                    ' which would otherwise fail on a string shorter than the offset. The offsets
                    ' 0, 3 and 6 assume dd/mm/yyyy.
                    If fields(0) <> String.Empty AndAlso cboValue.Items.Contains(fields(0).Substring(0, 2)) = False Then cboValue.Items.Add(fields(0).Substring(0, 2))
                Next

            Case "Month"
                cboOperators.Items.Add("Major")
                cboOperators.Items.Add("Minor")
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) <> String.Empty AndAlso cboValue.Items.Contains(fields(0).Substring(3, 2)) = False Then cboValue.Items.Add(fields(0).Substring(3, 2))
                Next

            Case "Year"
                cboOperators.Items.Add("Major")
                cboOperators.Items.Add("Minor")
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If fields(0) <> String.Empty AndAlso cboValue.Items.Contains(fields(0).Substring(6, 4)) = False Then cboValue.Items.Add(fields(0).Substring(6, 4))
                Next

            Case "Date"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    ' The value-field cases below differ only in the record index they read (0 to
                    ' 8).
                    If cboValue.Items.Contains(fields(0)) = False And fields(0) <> String.Empty Then cboValue.Items.Add(fields(0))
                Next

            Case "Callsign"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(1)) = False And fields(1) <> String.Empty Then cboValue.Items.Add(fields(1))
                Next

            Case "Locator"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(2)) = False And fields(2) <> String.Empty Then cboValue.Items.Add(fields(2))
                Next

            Case "Band"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(3)) = False And fields(3) <> String.Empty Then cboValue.Items.Add(fields(3))
                Next

            Case "Mode"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(4)) = False And fields(4) <> String.Empty Then cboValue.Items.Add(fields(4))
                Next

            Case "Country"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(5)) = False And fields(5) <> String.Empty Then cboValue.Items.Add(fields(5))
                Next

            Case "Dxcc"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(6)) = False And fields(6) <> String.Empty Then cboValue.Items.Add(fields(6))
                Next

            Case "State"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(7)) = False And fields(7) <> String.Empty Then cboValue.Items.Add(fields(7))
                Next

            Case "County"
                For Each item As String In filteredQso
                    fields = item.Split(";")
                    If cboValue.Items.Contains(fields(8)) = False And fields(8) <> String.Empty Then cboValue.Items.Add(fields(8))
                Next

            Case Else
                ' A field name not listed above is treated as fatal and closes the form.
                MessageBox.Show("Error in filter section. Application terminate", "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.Close()

        End Select

    End Sub

    Private Sub cboFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFields.SelectedIndexChanged
        ' Changing the field refreshes the operator and value combos for it.
        ComboValueUpdate(cboFields.SelectedItem)
    End Sub

    ''' <summary>
    ''' Every record must split into at least 11 parts, since cells 0 to 10 are filled by index.
    ''' </summary>
    Private Sub FillGrid(ByRef list As List(Of String))

        Dim data() As String = Nothing

        Grid.Rows.Clear()

        For Each item As String In list
            data = item.Split(";")
            Grid.Rows.Add(data(0), data(1), data(2), data(3), data(4), data(5), data(6), data(7), data(8), data(9), data(10))
        Next

        ' txtGridQso shows the row count, which the open handler copies to txtTotQso.
        txtGridQso.Text = Grid.RowCount.ToString

    End Sub

    Private Sub Grid_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles Grid.SortCompare

        ' Column 0 holds dates. They are parsed with DateTime.Parse under the current culture and
        ' compared as dates rather than as text, and every other column keeps the grid's default
        ' comparison.
        If e.Column.Index = 0 Then

            Dim d1 As DateTime = DateTime.Parse(e.CellValue1.ToString())
            Dim d2 As DateTime = DateTime.Parse(e.CellValue2.ToString())

            e.SortResult = DateTime.Compare(d1, d2)

            e.Handled = True
        Else
            e.Handled = False
        End If

    End Sub

    ''' <summary>
    ''' Sorts by hand: clicking the sorted column while it is ascending flips it to descending, and
    ''' any other click sorts ascending and clears the old column's glyph.
    ''' </summary>
    Private Sub Grid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Grid.ColumnHeaderMouseClick

        Me.Cursor = Cursors.WaitCursor
        Dim newColumn As DataGridViewColumn = Grid.Columns(e.ColumnIndex)
        Dim oldColumn As DataGridViewColumn = Grid.SortedColumn
        Dim direction As System.ComponentModel.ListSortDirection

        If Not oldColumn Is Nothing Then
            If oldColumn Is newColumn AndAlso Grid.SortOrder = SortOrder.Ascending Then
                direction = System.ComponentModel.ListSortDirection.Descending
            Else
                direction = System.ComponentModel.ListSortDirection.Ascending
                oldColumn.HeaderCell.SortGlyphDirection = SortOrder.None
            End If
        Else
            direction = System.ComponentModel.ListSortDirection.Ascending
        End If

        ' Grid.Sort with a column and direction raises Grid_SortCompare for each pair of rows.
        Grid.Sort(newColumn, direction)

        If (direction = System.ComponentModel.ListSortDirection.Ascending) Then
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Ascending
        Else
            newColumn.HeaderCell.SortGlyphDirection = SortOrder.Descending
        End If

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Default takes the implicit value 0, the same as Stretch, so both fall to Case Else in
    ''' GridDrawCustomHeaderColumns.
    ''' </summary>
    Private Enum DGVHeaderImageAlignments
        [Default]
        Stretch = 0
        FillCell = 1
        SingleCentered = 2
        SingleLeft = 3
        SingleRight = 4
        Tile = 5
    End Enum


    Private Sub Grid_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles Grid.CellPainting

        ' RowIndex -1 is the header row, which includes the top-left corner cell.
        If e.RowIndex = -1 Then
            GridDrawCustomHeaderColumns(Grid, e, My.Resources.Button_Gray_Stripe_01_050, DGVHeaderImageAlignments.Default)
        End If

    End Sub

    Private Sub GridDrawCustomHeaderColumns(ByVal dgv As DataGridView,
                                                 ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs,
                                                 ByVal img As System.Drawing.Image,
                                                 ByVal Style As DGVHeaderImageAlignments)
        ' Paints the header background colour, then the image by Style, then the header text.
        ' Setting e.Handled stops the grid from painting over it.
        Dim G As Graphics = e.Graphics
        Using brush As New SolidBrush(dgv.ColumnHeadersDefaultCellStyle.BackColor)
            G.FillRectangle(brush, e.CellBounds)
        End Using
        If img IsNot Nothing Then
            Select Case Style
                Case DGVHeaderImageAlignments.FillCell
                    G.DrawImage(img, e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width, e.CellBounds.Height)
                Case DGVHeaderImageAlignments.SingleCentered
                    ' Integer division centres the image. Example: a 100-pixel cell and a 40-pixel
                    ' image give an X offset of (100 - 40) \ 2 = 30.
                    G.DrawImage(img, (((e.CellBounds.Width - img.Width) \ 2) + e.CellBounds.X), (((e.CellBounds.Height - img.Height) \ 2) + e.CellBounds.Y), img.Width, img.Height)
                Case DGVHeaderImageAlignments.SingleLeft
                    G.DrawImage(img, e.CellBounds.X, (((e.CellBounds.Height - img.Height) \ 2) + e.CellBounds.Y), img.Width, img.Height)
                Case DGVHeaderImageAlignments.SingleRight
                    ' The image's right edge is set on the cell's right edge, and it is centred
                    ' vertically.
                    G.DrawImage(img, (((e.CellBounds.Width - img.Width)) + e.CellBounds.X), (((e.CellBounds.Height - img.Height) \ 2) + e.CellBounds.Y), img.Width, img.Height)
                Case DGVHeaderImageAlignments.Tile
                    Dim TB As New TextureBrush(img, Drawing2D.WrapMode.Tile)
                    ' The tiled brush fills e.ClipBounds, not just the cell.
                    G.FillRectangle(TB, e.ClipBounds)
                Case Else
                    ' Default and Stretch land here and stretch the image using the clip width and
                    ' the cell height.
                    G.DrawImage(img, e.CellBounds.X, e.CellBounds.Y, e.ClipBounds.Width, e.CellBounds.Height)
            End Select
        End If

        ' A header with no value keeps its background and image and skips the text.
        If e.Value Is Nothing Then
            e.Handled = True
            Return
        End If

        Using SF As New StringFormat
            With SF
                ' Alignment sets the horizontal placement and LineAlignment the vertical one
                ' (Near, Center, Far). frmMain_Load sets MiddleCenter, which gives Center for
                ' both.
                Select Case dgv.ColumnHeadersDefaultCellStyle.Alignment
                    Case DataGridViewContentAlignment.BottomCenter : .Alignment = StringAlignment.Center : .LineAlignment = StringAlignment.Far
                    Case DataGridViewContentAlignment.BottomLeft : .Alignment = StringAlignment.Near : .LineAlignment = StringAlignment.Far
                    Case DataGridViewContentAlignment.BottomRight : .Alignment = StringAlignment.Far : .LineAlignment = StringAlignment.Far
                    Case DataGridViewContentAlignment.MiddleCenter : .Alignment = StringAlignment.Center : .LineAlignment = StringAlignment.Center
                    Case DataGridViewContentAlignment.MiddleLeft : .Alignment = StringAlignment.Near : .LineAlignment = StringAlignment.Center
                    Case DataGridViewContentAlignment.MiddleRight : .Alignment = StringAlignment.Far : .LineAlignment = StringAlignment.Center
                    Case DataGridViewContentAlignment.TopCenter : .Alignment = StringAlignment.Center : .LineAlignment = StringAlignment.Near
                    Case DataGridViewContentAlignment.TopLeft : .Alignment = StringAlignment.Near : .LineAlignment = StringAlignment.Near
                    Case DataGridViewContentAlignment.TopRight : .Alignment = StringAlignment.Far : .LineAlignment = StringAlignment.Near
                End Select
                ' With no hotkey prefix, an "&" in a header title is drawn as it is.
                .HotkeyPrefix = Drawing.Text.HotkeyPrefix.None
                .Trimming = StringTrimming.None
            End With
            With dgv.ColumnHeadersDefaultCellStyle
                G.DrawString(e.Value.ToString, .Font, New SolidBrush(.ForeColor), e.CellBounds, SF)
            End With
        End Using
        e.Handled = True
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Close raises frmMain_FormClosing, so the position is saved on this path too.
        Me.Close()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' These are the values frmMain_Load restores on the next start.
        gSetSetting("MainFormX", Me.Location.X)
        gSetSetting("MainFormY", Me.Location.Y)
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

End Class
