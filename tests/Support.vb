''' <summary>
''' Answers the program's modal boxes from a timer on the test's thread, which ticks inside their
''' modal loops: message boxes are recorded by caption and closed, and the Open dialog is given
''' FileToOpen and its Open button.
''' </summary>
Friend NotInheritable Class ModalAnswerer
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Private ReadOnly FileToOpen As String
    Private WithEvents ticker As New Timer With {.Interval = 50}

    Public Sub New(Optional fileToOpen As String = Nothing)
        Me.FileToOpen = fileToOpen
        ticker.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If box.GetType().Name.Contains("MessageBox") Then
                Captions.Add(box.Text)
                box.Close()
            ElseIf box.Text = "Select a Adif File" Then
                box.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = FileToOpen
                box.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub

End Class

Friend Module Program

    ''' <summary>
    ''' Starts from the settings that the program's first start writes, as every run of the program
    ''' does before Setup, Icons or Create KML can write any.
    ''' </summary>
    Friend Sub StartFresh()
        File.Delete(gFileSettings)
        Using main As New frmMain()
            main.Show()
        End Using
    End Sub

    Friend Function NewFolder() As String
        Return Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
    End Function

End Module
