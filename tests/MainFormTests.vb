''' <summary>
''' Drives the main form through its menu, filter combos and grid to check opening, filtering,
''' sorting and the saving of the window position. OpenedMain shows a form and opens a log written
''' to a temporary file, answering the Open dialog through ModalAnswerer; CreateKmlTests reuses it,
''' along with SampleLog and ApplyFilter. Grid column 0 holds the date as dd/MM/yyyy and column 1
''' the call, followed by the other ADIF fields in a fixed order. Filters stack: each ApplyFilter
''' narrows the rows already shown and appends to txtFilterApply, and choosing ALL in every combo
''' restores the whole log.
''' </summary>
Public Class MainFormTests

    ''' <summary>
    ''' Four QSOs: the first call appears twice on different bands and dates, one record has
    ''' explicit LAT and LON, and one has neither locator nor coordinates, which CreateKmlTests
    ''' expects in the error file.
    ''' </summary>
    Friend Const SampleLog As String =
        "Sample log <ADIF_VER:5>2.2.7" & vbCrLf & "<EOH>" & vbCrLf &
        "<QSO_DATE:8>20140315 <CALL:5>IK2AB <GRIDSQUARE:6>JN45GE <BAND:3>20M <MODE:3>SSB <COUNTRY:5>ITALY <DXCC:3>248 <EOR>" & vbCrLf &
        "<QSO_DATE:8>20131201 <CALL:4>W1AW <GRIDSQUARE:6>FN31PR <BAND:3>40M <MODE:2>CW <COUNTRY:13>UNITED STATES <DXCC:3>291 <STATE:2>CT <CNTY:8>HARTFORD <LAT:11>N041 42.850 <LON:11>W072 43.650 <EOR>" & vbCrLf &
        "<QSO_DATE:8>20140102 <CALL:5>IK2AB <GRIDSQUARE:6>JN45GE <BAND:3>40M <MODE:2>CW <COUNTRY:5>ITALY <DXCC:3>248 <EOR>" & vbCrLf &
        "<QSO_DATE:8>20140102 <CALL:4>DL1X <BAND:3>20M <MODE:2>CW <COUNTRY:7>GERMANY <DXCC:3>230 <EOR>" & vbCrLf

    ''' <summary>Writes text to a new .adi file and returns its path.</summary>
    Friend Shared Function WriteLog(text As String) As String
        ' A GUID name keeps the files from separate calls apart; the files are left in the temp
        ' folder.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".adi")
        File.WriteAllText(path, text)
        Return path
    End Function

    ''' <summary>A shown main form with the log opened through File > Open File Adif....</summary>
    Friend Shared Function OpenedMain(Optional log As String = SampleLog) As frmMain
        Dim main As New frmMain()
        main.Show()
        ' The answerer types the new log's path into the Open dialog and clicks Open, so the menu
        ' click returns once the log is loaded.
        Using answerer As New ModalAnswerer(WriteLog(log))
            main.mnuOpenFileAdif.PerformClick()
        End Using
        Return main
    End Function

    Private Shared Function Column(main As frmMain, index As Integer) As String()
        Return main.Grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(index).Value)).ToArray()
    End Function

    ''' <summary>
    ''' The order of selection matters: choosing the field refills the operator and value lists, so
    ''' the operator and value are set after it.
    ''' </summary>
    Friend Shared Sub ApplyFilter(main As frmMain, field As String, op As String, value As String)
        main.cboFields.SelectedItem = field
        main.cboOperators.SelectedItem = op
        main.cboValue.SelectedItem = value
        main.btnFilter.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenLog_FillsGridCountsAndResetsCombos()
        Using main As frmMain = OpenedMain()
            Assert.Equal({"15/03/2014", "01/12/2013", "02/01/2014", "02/01/2014"}, Column(main, 0))
            ' Row 1 shows columns 1 to 10 in ADIF order: call, grid, band, mode, country, DXCC,
            ' state, county, latitude and longitude.
            Assert.Equal({"W1AW", "FN31PR", "40M", "CW", "UNITED STATES", "291", "CT", "HARTFORD", "N041 42.850", "W072 43.650"},
                         Enumerable.Range(1, 10).Select(Function(i) CStr(main.Grid.Rows(1).Cells(i).Value)).ToArray())
            Assert.Equal("4", main.txtTotQso.Text)
            Assert.Equal("4", main.txtGridQso.Text)
            Assert.Equal("ALL", main.cboFields.SelectedItem)
            Assert.Equal("ALL", main.cboValue.SelectedItem)
        End Using
    End Sub

    <Fact>
    Public Sub OpenLog_RejectedFileKeepsCurrentLogAndGrid()
        Using main As frmMain = OpenedMain()
            ApplyFilter(main, "Band", "Equals", "20M")
            ' A six-digit QSO_DATE makes the parse fail; RuleTests shows that this returns Nothing
            ' after an UNANDLED ERROR box.
            Using answerer As New ModalAnswerer(WriteLog("<EOH>" & vbCrLf & "<QSO_DATE:6>201403 <CALL:4>W1AW <EOR>" & vbCrLf))
                main.mnuOpenFileAdif.PerformClick()
                Assert.Equal({"UNANDLED ERROR"}, answerer.Captions)
            End Using
            ' The rejected file leaves the previous log loaded, with the 20M filter still applied.
            Assert.Equal({"IK2AB", "DL1X"}, Column(main, 1))
            Assert.Equal("Band Equals 20M-", main.txtFilterApply.Text)
            ApplyFilter(main, "ALL", "ALL", "ALL")
            ' Clearing the filter after the failure brings back all four QSOs of the first log.
            Assert.Equal(4, main.Grid.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Filter_StacksOffersOnlyRemainingItemsAndAllRestores()
        Using main As frmMain = OpenedMain()
            ApplyFilter(main, "Band", "Equals", "20M")
            main.cboFields.SelectedItem = "Mode"
            ' After the 20M filter, only the modes of the two remaining QSOs are offered, in
            ' sorted order.
            Assert.Equal({"CW", "SSB"}, main.cboValue.Items.Cast(Of String)().ToArray())
            ApplyFilter(main, "Mode", "Not Equals", "SSB")
            Assert.Equal({"DL1X"}, Column(main, 1))
            Assert.Equal("1", main.txtGridQso.Text)
            ' txtGridQso counts the rows shown, while txtTotQso counts the QSOs in the whole log.
            Assert.Equal("4", main.txtTotQso.Text)
            Assert.Equal("Band Equals 20M-Mode Not Equals SSB-", main.txtFilterApply.Text)
            ApplyFilter(main, "ALL", "ALL", "ALL")
            Assert.Equal(4, main.Grid.RowCount)
            Assert.Equal("", main.txtFilterApply.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Filter_DayMonthYearCompareEqualsNotEqualsMajorMinor()
        Using main As frmMain = OpenedMain()
            main.cboFields.SelectedItem = "Year"
            ' Date parts get comparison operators: Major keeps values greater than the chosen one,
            ' and Minor keeps smaller ones.
            Assert.Equal({"ALL", "Equals", "Not Equals", "Major", "Minor"}, main.cboOperators.Items.Cast(Of String)().ToArray())
            ApplyFilter(main, "Year", "Major", "2013")
            Assert.Equal({"15/03/2014", "02/01/2014", "02/01/2014"}, Column(main, 0))
            ' Filters apply to the rows already kept: of the three 2014 QSOs, a month below 03
            ' leaves the two from January.
            ApplyFilter(main, "Month", "Minor", "03")
            Assert.Equal({"02/01/2014", "02/01/2014"}, Column(main, 0))
            ' Both remaining rows fall on day 02, so excluding that day empties the grid.
            ApplyFilter(main, "Day", "Not Equals", "02")
            Assert.Equal(0, main.Grid.RowCount)
            ApplyFilter(main, "ALL", "ALL", "ALL")
            ' With the filters cleared, day 01 matches only the December 2013 QSO.
            ApplyFilter(main, "Day", "Equals", "01")
            Assert.Equal({"W1AW"}, Column(main, 1))
        End Using
    End Sub

    <Fact>
    Public Sub Sort_HeaderClicksToggleOrderAndGlyph()
        Using main As frmMain = OpenedMain()
            ' The first click on a header sorts ascending, and a second click on the same column
            ' reverses the order.
            ClickHeader(main, 1)
            Assert.Equal({"DL1X", "IK2AB", "IK2AB", "W1AW"}, Column(main, 1))
            Assert.Equal(SortOrder.Ascending, main.Grid.Columns(1).HeaderCell.SortGlyphDirection)
            ClickHeader(main, 1)
            Assert.Equal({"W1AW", "IK2AB", "IK2AB", "DL1X"}, Column(main, 1))
            Assert.Equal(SortOrder.Descending, main.Grid.Columns(1).HeaderCell.SortGlyphDirection)
            ' Clicking a different column clears the glyph on the old one and starts the new one
            ' ascending.
            ClickHeader(main, 3)
            Assert.Equal({"20M", "20M", "40M", "40M"}, Column(main, 3))
            Assert.Equal(SortOrder.None, main.Grid.Columns(1).HeaderCell.SortGlyphDirection)
            Assert.Equal(SortOrder.Ascending, main.Grid.Columns(3).HeaderCell.SortGlyphDirection)
        End Using
    End Sub

    ''' <summary>Raises the grid's own header click, as a mouse click on the header does.</summary>
    Private Shared Sub ClickHeader(main As frmMain, column As Integer)
        ' OnColumnHeaderMouseClick is protected, so reflection raises it; row index -1 marks a
        ' header cell.
        Dim raise = GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(main.Grid, {New DataGridViewCellMouseEventArgs(column, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
    End Sub

    <Fact>
    Public Sub Exit_SavesWindowPositionThatTheNextStartRestores()
        Dim main As New frmMain()
        main.Show()
        main.Location = New Point(123, 45)
        ' Exit writes the form's position to the settings before closing.
        main.mnuExit.PerformClick()
        Assert.Equal("123", gGetSetting("MainFormX"))
        Assert.Equal("45", gGetSetting("MainFormY"))
        ' A fresh form reads MainFormX and MainFormY when it starts and moves there.
        Using restarted As New frmMain()
            restarted.Show()
            Assert.Equal(New Point(123, 45), restarted.Location)
        End Using
    End Sub

End Class
