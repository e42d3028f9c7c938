<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests

    ''' <summary>Opens the main form as the program's start hands it on.</summary>
    Private Class StartedApplication
        Inherits Global.AdifToGoogleEarth.My.MyApplication
        ''' <summary>
        ''' Exposes the protected OnCreateMainForm, which sets MainForm the same way the program's
        ''' start does.
        ''' </summary>
        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub Start_ShowsVersionWritesFirstRunSettingsAndCreatesOutputFolder()
        ' Removing the settings file and the output folder makes this start behave like the first
        ' one, which writes the default settings and creates the folder.
        File.Delete(gFileSettings)
        If Directory.Exists(PathFileToSave) Then Directory.Delete(PathFileToSave, True)

        Dim main As Form = New StartedApplication().CreateMainForm()
        main.Show()

        ' The title carries the assembly version.
        Assert.Equal("ADIF TO GOOGLE EARTH v." & GetType(frmMain).Assembly.GetName().Version.ToString(), main.Text)
        Assert.EndsWith("Home.png", gGetSetting("HomeIcon"))
        Assert.EndsWith("PaddleRed.png", gGetSetting("MarkerIcon"))
        Assert.Equal(main.Location.X.ToString(), gGetSetting("MainFormX"))
        Assert.True(Directory.Exists(PathFileToSave))
        main.Close()
    End Sub

End Class
