''' <summary>
''' Drives the Setup form. Save turns the typed fields into settings that GetStation, a reopened
''' Setup form and a restarted main form then read, while Cancel writes nothing. Leaving the locator
''' box may fill in the coordinates. The constructor starts each test from the first-start settings.
''' </summary>
Public Class SetupTests

    Public Sub New()
        StartFresh()
    End Sub

    <Fact>
    Public Sub Setup_SaveStoresWhatTheNextKmlSetupAndStartUse()
        Dim saved As String = PathFileToSave
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
        Try
            Using setup As New frmSetup()
                setup.Show()
                setup.txtCallsign.Text = "IZ1ABC"
                setup.txtLocator.Text = "JN35TB"
                ' Decimal commas are typed here, and Save stores them with points, as in 45.07.
                setup.txtLatitude.Text = "45,07"
                setup.txtLongitude.Text = "7,68"
                ' The line break is stored as a br tag for use in the KML description.
                setup.txtDescription.Text = "Turin" & vbCrLf & "QTH"
                setup.txtDestinationFolder.Text = folder
                setup.btnSave.PerformClick()
            End Using
            Assert.Equal("45.07", gGetSetting("MyLatitude"))
            Assert.Equal("7.68", gGetSetting("MyLongitude"))
            Assert.Equal("Turin<br/>QTH", gGetSetting("MyDescription"))
            ' Save also points the shared PathFileToSave at the new folder straight away.
            Assert.Equal(folder, PathFileToSave)
            Assert.Contains("<name>IZ1ABC</name>", GetStation())
            Assert.Contains("<coordinates>7.68,45.07</coordinates>", GetStation())

            Using setup As New frmSetup()
                setup.Show()
                Assert.Equal({"IZ1ABC", "JN35TB", "45.07", "7.68", folder},
                             {setup.txtCallsign.Text, setup.txtLocator.Text, setup.txtLatitude.Text, setup.txtLongitude.Text, setup.txtDestinationFolder.Text})
            End Using

            ' Resetting the shared path first shows that the restarted form reads it back from the
            ' DestinationFolder setting and creates that folder.
            PathFileToSave = saved
            Using restarted As New frmMain()
                restarted.Show()
                Assert.Equal(folder, PathFileToSave)
                Assert.True(Directory.Exists(folder))
            End Using
        Finally
            ' Putting the previous folder back into the settings keeps later starts from using the
            ' temporary one.
            gSetSetting("DestinationFolder", saved)
            PathFileToSave = saved
        End Try
    End Sub

    <Fact>
    Public Sub Setup_CancelLeavesSettings()
        gSetSetting("MyCallsign", "IZ1ABC")
        Using setup As New frmSetup()
            setup.Show()
            setup.txtCallsign.Text = "K1AA"
            setup.btnCancel.PerformClick()
        End Using
        Assert.Equal("IZ1ABC", gGetSetting("MyCallsign"))
    End Sub

    <Fact>
    Public Sub Setup_LeavingLocatorFillsCoordinatesOnlyWhenOneIsBlank()
        Using setup As New frmSetup()
            setup.Show()
            setup.txtLatitude.Text = "1"
            setup.txtLongitude.Text = "2"
            ' Both boxes are filled, so leaving the locator changes nothing.
            LeaveLocator(setup, "JN45GE")
            Assert.Equal({"1", "2"}, {setup.txtLatitude.Text, setup.txtLongitude.Text})
            setup.txtLongitude.Text = ""
            LeaveLocator(setup, "JN45GE")
            ' With one box blank, both are replaced by the centre of the JN45GE square.
            Assert.Equal({"45.1875", "8.541667"}, {setup.txtLatitude.Text, setup.txtLongitude.Text})
        End Using
    End Sub

    Private Shared Sub LeaveLocator(setup As frmSetup, locator As String)
        setup.txtLocator.Text = locator
        ' Moving focus into the locator box and then out of it raises its Leave handling without
        ' user input.
        setup.txtLocator.Focus()
        setup.txtCallsign.Focus()
    End Sub

End Class
