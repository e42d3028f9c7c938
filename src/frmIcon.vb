' Lets the user pick a home icon and a marker icon from the PNG files in the startup folder's
' Icon\Home and Icon\Marker folders, and keeps their full paths in the HomeIcon and MarkerIcon
' settings. Load fills in a default for an empty setting, shows each chosen file name in a text
' box, and lists every PNG with a thumbnail in one of two grids. Double-clicking a row copies its
' file name into the matching text box. Save stores the names as full paths, and both Save and
' Cancel dispose the thumbnails and clear the grids before closing.
Imports System.IO

Public Class frmIcon
    Private Sub frmIcon_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Settings.gGetSetting("HomeIcon") <> String.Empty Then
            ' Only the name after the last "\" is shown, so "C:\App\Icon\Home\Home.png" gives
            ' "Home.png".
            txtHome.Text = Settings.gGetSetting("HomeIcon").Substring(Settings.gGetSetting("HomeIcon").LastIndexOf("\") + 1)
        Else
            txtHome.Text = "Home.png"
            ' The default is written at once, so the setting is not empty after the first load.
            Settings.gSetSetting("HomeIcon", Application.StartupPath & "\Icon\Home\" & txtHome.Text)
        End If

        If Settings.gGetSetting("MarkerIcon") <> String.Empty Then
            txtMarker.Text = Settings.gGetSetting("MarkerIcon").Substring(Settings.gGetSetting("MarkerIcon").LastIndexOf("\") + 1)
        Else
            txtMarker.Text = "PaddleRed.png"
            Settings.gSetSetting("MarkerIcon", Application.StartupPath & "\Icon\Marker\" & txtMarker.Text)
        End If

        ' rowIndex points at the row Rows.Add just appended, which holds only while the grid
        ' starts empty.
        Dim rowIndex As Integer = 0
        Dim filesHome() As String
        filesHome = Directory.GetFiles(Application.StartupPath & "\Icon\Home\", "*.png")
        For Each _file As String In filesHome
            ' GDI+ under Mono takes no "\" in a path, so the separator is the platform's.
            _file = _file.Replace("\", Path.DirectorySeparatorChar)
            grdIconHome.Rows.Add("", _file.Substring(_file.LastIndexOf(Path.DirectorySeparatorChar) + 1))
            grdIconHome.Rows(rowIndex).Cells(0).Value = New Bitmap(_file)
            rowIndex = rowIndex + 1
        Next

        rowIndex = 0
        Dim filesMarker() As String
        filesMarker = Directory.GetFiles(Application.StartupPath & "\Icon\Marker\", "*.png")
        For Each _file As String In filesMarker
            _file = _file.Replace("\", Path.DirectorySeparatorChar)
            grdIconMarker.Rows.Add("", _file.Substring(_file.LastIndexOf(Path.DirectorySeparatorChar) + 1))
            grdIconMarker.Rows(rowIndex).Cells(0).Value = New Bitmap(_file)
            rowIndex = rowIndex + 1
        Next
    End Sub

    Private Sub grdIconHome_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdIconHome.CellMouseDoubleClick
        If e.RowIndex < 0 Then Return
        ' Header clicks have RowIndex -1 and are skipped; column 1 holds the bare file name.
        txtHome.Text = CStr(grdIconHome.Rows(e.RowIndex).Cells(1).Value)
    End Sub

    Private Sub grdIconMarker_CellMouseDoubleClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdIconMarker.CellMouseDoubleClick
        If e.RowIndex < 0 Then Return
        txtMarker.Text = CStr(grdIconMarker.Rows(e.RowIndex).Cells(1).Value)
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Save rebuilds the full path from the folder and the name in the text box.
        Settings.gSetSetting("HomeIcon", Application.StartupPath & "\Icon\Home\" & txtHome.Text)
        Settings.gSetSetting("MarkerIcon", Application.StartupPath & "\Icon\Marker\" & txtMarker.Text)
        DisposeIcons()
        grdIconHome.Rows.Clear()
        grdIconMarker.Rows.Clear()
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel writes no settings, so the stored paths stay as they were.
        txtHome.Text = String.Empty
        txtMarker.Text = String.Empty
        DisposeIcons()
        grdIconHome.Rows.Clear()
        grdIconMarker.Rows.Clear()
        Close()
    End Sub

    Private Sub DisposeIcons()
        ' Each bitmap holds its file open until it is disposed; clearing the rows does not do it.
        For Each row As DataGridViewRow In grdIconHome.Rows.Cast(Of DataGridViewRow)().Concat(grdIconMarker.Rows.Cast(Of DataGridViewRow)())
            ' The cast expects each row's column 0 to hold the Image set at load.
            CType(row.Cells(0).Value, Image).Dispose()
        Next
    End Sub

End Class
