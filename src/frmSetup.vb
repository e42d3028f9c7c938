''' <summary>
''' A settings form that loads the station's stored values (icons, callsign, locator, coordinates,
''' description, save folder) into its controls and writes them back through Settings.gSetSetting
''' when Save is pressed. The multi-line description is stored as one string joined with
''' "&lt;br/&gt;" by FormatTextBoxLines and split back into lines on load. Leaving the locator box
''' fills empty coordinates from Kml.LocatorToGridCenter. The icon dialog is modal, and the pictures
''' are reloaded from settings once it closes.
''' </summary>
Public Class frmSetup

    ''' <summary>
    ''' Any key that reads as empty is written back at once. The icons get paths under the startup
    ''' folder, the destination folder gets Globals.PathFileToSave, and the text fields get an empty
    ''' string.
    ''' </summary>
    Private Sub frmSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Settings.gGetSetting("HomeIcon") <> String.Empty Then
            pbHomeIcon.ImageLocation = Settings.gGetSetting("HomeIcon")
        Else
            Settings.gSetSetting("HomeIcon", Application.StartupPath & "\Icon\Home\Home.png")
            pbHomeIcon.ImageLocation = Settings.gGetSetting("HomeIcon")
        End If
        If Settings.gGetSetting("MarkerIcon") <> String.Empty Then
            pbMarkerIcon.ImageLocation = Settings.gGetSetting("MarkerIcon")
        Else
            Settings.gSetSetting("MarkerIcon", Application.StartupPath & "\Icon\Marker\PaddleRed.png")
            pbMarkerIcon.ImageLocation = Settings.gGetSetting("MarkerIcon")
        End If
        If Settings.gGetSetting("MyCallsign") <> String.Empty Then
            txtCallsign.Text = Settings.gGetSetting("MyCallsign")
        Else
            Settings.gSetSetting("MyCallsign", String.Empty)
            txtCallsign.Text = String.Empty
        End If
        If Settings.gGetSetting("MyLocator") <> String.Empty Then
            txtLocator.Text = Settings.gGetSetting("MyLocator")
        Else
            Settings.gSetSetting("MyLocator", String.Empty)
            txtLocator.Text = String.Empty
        End If
        If Settings.gGetSetting("MyLatitude") <> String.Empty Then
            txtLatitude.Text = Settings.gGetSetting("MyLatitude")
        Else
            Settings.gSetSetting("MyLatitude", String.Empty)
            txtLatitude.Text = String.Empty
        End If
        If Settings.gGetSetting("MyLongitude") <> String.Empty Then
            txtLongitude.Text = Settings.gGetSetting("MyLongitude")
        Else
            Settings.gSetSetting("MyLongitude", String.Empty)
            txtLongitude.Text = String.Empty
        End If
        If Settings.gGetSetting("MyDescription") <> String.Empty Then
            ' Stored "<br/>" separators become line breaks again, as FormatTextBoxLines expects.
            txtDescription.Text = Settings.gGetSetting("MyDescription").Replace("<br/>", vbCrLf)
        Else
            Settings.gSetSetting("MyDescription", String.Empty)
            txtDescription.Text = String.Empty
        End If
        If Settings.gGetSetting("DestinationFolder") <> String.Empty Then
            txtDestinationFolder.Text = Settings.gGetSetting("DestinationFolder")
        Else
            Settings.gSetSetting("DestinationFolder", Globals.PathFileToSave)
            txtDestinationFolder.Text = Globals.PathFileToSave
        End If
    End Sub

    ''' <summary>
    ''' Only OK changes anything. Globals.PathFileToSave is updated immediately, even if the form is
    ''' later cancelled, while the DestinationFolder setting is written only by Save.
    ''' </summary>
    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Dim r As DialogResult
        r = FolderBrowserDialog.ShowDialog()
        If r = DialogResult.OK Then
            txtDestinationFolder.Text = FolderBrowserDialog.SelectedPath
            Globals.PathFileToSave = FolderBrowserDialog.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Decimal commas become points in the text boxes before saving, so "51,5" is stored as "51.5".
    ''' An empty folder box keeps the previous DestinationFolder setting and global path.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Settings.gSetSetting("MyCallsign", txtCallsign.Text)
        Settings.gSetSetting("MyLocator", txtLocator.Text)
        If txtLatitude.Text.Contains(",") Then
            txtLatitude.Text = txtLatitude.Text.Replace(",", ".")
        End If
        If txtLongitude.Text.Contains(",") Then
            txtLongitude.Text = txtLongitude.Text.Replace(",", ".")
        End If
        If txtDestinationFolder.Text <> String.Empty Then
            Settings.gSetSetting("DestinationFolder", txtDestinationFolder.Text)
            Globals.PathFileToSave = txtDestinationFolder.Text
        End If
        Settings.gSetSetting("MyLatitude", txtLatitude.Text)
        Settings.gSetSetting("MyLongitude", txtLongitude.Text)
        Settings.gSetSetting("MyDescription", FormatTextBoxLines(txtDescription))
        Me.Close()
    End Sub
    Private Sub btnIcon_Click(sender As Object, e As EventArgs) Handles btnIcon.Click
        ' The dialog is modal, so both pictures are reloaded only after it closes, showing
        ' whatever paths the settings then hold.
        frmIcon.ShowDialog()
        pbHomeIcon.ImageLocation = Settings.gGetSetting("HomeIcon")
        pbMarkerIcon.ImageLocation = Settings.gGetSetting("MarkerIcon")
    End Sub
    ''' <summary>
    ''' Splits the text using the box's own line start indexes rather than by searching for
    ''' separators, then joins the lines with "&lt;br/&gt;". An empty box gives an empty string.
    ''' </summary>
    Public Function FormatTextBoxLines(ByVal TB As TextBox) As String
        Dim locLines As New List(Of String), locstart, loclast As Integer, i As Integer, line As String
        If TB.TextLength = 0 Then Return String.Empty
        locstart = 0
        loclast = 0
        i = 0
        line = String.Empty
        Do
            locstart = TB.GetFirstCharIndexFromLine(i)
            loclast = TB.GetFirstCharIndexFromLine(i + 1)
            ' GetFirstCharIndexFromLine returns -1 past the last line, so line i is the final one
            ' and takes everything to the end of the text.
            If loclast > -1 Then
                locLines.Add(TB.Text.Substring(locstart, loclast - locstart))
            Else
                locLines.Add(TB.Text.Substring(locstart, TB.TextLength - locstart))
                Exit Do
            End If
            i += 1
        Loop
        For m As Integer = 0 To locLines.Count - 1
            ' Each line keeps its trailing CR LF (LF alone under Mono) until here. For example, "a"
            ' CR LF "b" becomes "a<br/>b".
            locLines(m) = locLines(m).Replace(vbCrLf, "").Replace(vbLf, "")
        Next m
        ' "<br/>" goes between lines only, never after the last, so three lines yield two
        ' separators.
        For k As Integer = 0 To (locLines.Count - 1)
            If k < (locLines.Count - 1) Then
                line &= locLines(k) & "<br/>"
            Else
                line &= locLines(k)
            End If
        Next
        Return line
    End Function
    ''' <summary>
    ''' Closes without writing anything, although a folder chosen through Browse has already changed
    ''' Globals.PathFileToSave.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub txtLocator_LostFocus(sender As Object, e As EventArgs) Handles txtLocator.LostFocus
        Dim la As String = String.Empty, lo As String = String.Empty
        ' Fills coordinates only when a locator is present and at least one coordinate is empty.
        ' Both boxes are then overwritten with whatever la and lo hold after the call, so a filled
        ' latitude is replaced too when only the longitude was empty.
        If (txtLatitude.Text = "" Or txtLongitude.Text = "") And txtLocator.Text <> "" Then
            Kml.LocatorToGridCenter(txtCallsign.Text, txtLocator.Text, la, lo)
            txtLatitude.Text = la
            txtLongitude.Text = lo
        End If
    End Sub
End Class ' form
