''' <summary>
''' Covers two forms: the Icons form, which lists the pictures under Icon\Home and Icon\Marker
''' beside the program and saves the chosen paths as the HomeIcon and MarkerIcon settings, and the
''' About form, which shows assembly details. The icon test copies the build's Icon folder next to
''' Application.StartupPath and adds a second marker. It then picks that marker by double-click,
''' saves, and checks that Setup shows it. Finally it checks that a pick followed by Cancel leaves
''' the saved choice alone.
''' </summary>
Public Class IconAboutTests

    Public Sub New()
        StartFresh()
    End Sub

    <Fact>
    Public Sub Icons_GridsListIconFoldersAndSaveStoresThePickedPaths()
        ' Icon\ lies beside the program; here the program is the test host, so the build's copy is
        ' put beside it while the test runs.
        Dim iconFolder As String = IO.Path.Combine(Application.StartupPath, "Icon")
        ' Records whether the folder was absent, so cleanup deletes the whole folder only when the
        ' test created it and otherwise removes just the added picture.
        Dim placed As Boolean = Not Directory.Exists(iconFolder)
        FileIO.FileSystem.CopyDirectory(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Icon"), iconFolder, True)
        ' A copy of the default marker under another name gives the marker grid a second row to
        ' choose.
        File.Copy(IO.Path.Combine(iconFolder, "Marker", "PaddleRed.png"), IO.Path.Combine(iconFolder, "Marker", "Blue.png"), True)
        Try
            Using icons As New frmIcon()
                icons.Show()
                Assert.Equal({"Home.png"}, Names(icons.grdIconHome))
                ' The grid order is not asserted, so the names are sorted before comparing.
                Assert.Equal({"Blue.png", "PaddleRed.png"}, Names(icons.grdIconMarker).OrderBy(Function(n) n).ToArray())
                ' Column 0 holds the loaded picture and column 1 its file name, which is what
                ' Names reads.
                Assert.IsType(Of Bitmap)(icons.grdIconMarker.Rows(0).Cells(0).Value)
                DoubleClick(icons.grdIconMarker, Array.IndexOf(Names(icons.grdIconMarker), "Blue.png"))
                icons.btnSave.PerformClick()
            End Using
            ' The saved setting is the full path built from StartupPath, not a path relative to
            ' the program.
            Dim blue As String = Application.StartupPath & "\Icon\Marker\Blue.png"
            Assert.Equal(blue, gGetSetting("MarkerIcon"))
            Assert.Equal(Application.StartupPath & "\Icon\Home\Home.png", gGetSetting("HomeIcon"))
            Using setup As New frmSetup()
                setup.Show()
                Assert.Equal(blue, setup.pbMarkerIcon.ImageLocation)
            End Using

            Using icons As New frmIcon()
                icons.Show()
                DoubleClick(icons.grdIconMarker, Array.IndexOf(Names(icons.grdIconMarker), "PaddleRed.png"))
                ' A pick followed by Cancel must not reach the settings.
                icons.btnCancel.PerformClick()
            End Using
            Assert.Equal(blue, gGetSetting("MarkerIcon"))
        Finally
            If placed Then Directory.Delete(iconFolder, True) Else File.Delete(IO.Path.Combine(iconFolder, "Marker", "Blue.png"))
        End Try
    End Sub

    Private Shared Function Names(grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(1).Value)).ToArray()
    End Function

    ''' <summary>Raises the grid's own cell double-click, as a double-click on the row does.</summary>
    Private Shared Sub DoubleClick(grid As DataGridView, row As Integer)
        ' OnCellMouseDoubleClick is protected, so reflection is used to raise it without a real
        ' mouse. Column 1 and a click count of 2 mimic a double-click on the name cell.
        Dim raise = GetType(DataGridView).GetMethod("OnCellMouseDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        raise.Invoke(grid, {New DataGridViewCellMouseEventArgs(1, row, 5, 5, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))})
    End Sub

    <Fact>
    Public Sub About_ShowsAssemblyInformationAndOkCloses()
        Dim program = GetType(frmAbout).Assembly
        Using about As New frmAbout()
            about.Show()
            Assert.Equal("Informations on AdifToGoogleEarth", about.Text)
            Assert.Equal("AdifToGoogleEarth", about.LabelProductName.Text)
            Assert.Equal("Version " & program.GetName().Version.ToString(), about.LabelVersion.Text)
            Assert.Equal("AdifToGoogleEarth", about.LabelCompanyName.Text)
            Assert.Equal(program.GetCustomAttributes(GetType(Reflection.AssemblyDescriptionAttribute), False).Cast(Of Reflection.AssemblyDescriptionAttribute)().Single().Description,
                         about.TextBoxDescription.Text)
            ' Because OK is also the form's cancel button, Escape closes the box the same way OK
            ' does.
            Assert.Same(about.OKButton, about.CancelButton)
            about.OKButton.PerformClick()
            Assert.False(about.Visible)
        End Using
    End Sub

End Class
