''' <summary>
''' Shared state: the settings file path under the per-user app data folder, the KML output folder
''' under My Documents with its file name, and two string lists.
''' </summary>
Public Module Globals
    Public gPathService As String = Application.LocalUserAppDataPath

    Public gIconMarker As String = String.Empty
    Public gIconHome As String = String.Empty
    Public gFileSettings As String = gPathService + "\" + "Settings.xml"
    Public PathFileToSave As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\" + Application.ProductName
    Public FileNameToSave As String = String.Empty

    Public listQso As New List(Of String)
    Public filteredQso As New List(Of String)
End Module
