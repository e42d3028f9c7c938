' Keeps string settings as Key/Value rows in an XML file at gFileSettings. Each call reloads that
' file into a new DataSet, so nothing is held in memory between calls. Reads return the matching
' value, and writes update or append a row and then rewrite the whole file.
Imports System.Data
Imports System.IO

Module Settings

    Public Function gGetSetting(ByVal Key As String) As String

        Dim SettingValue As String = String.Empty
        Dim DataDB As DataSet

        DataDB = New DataSet

        If File.Exists(gFileSettings) Then
            DataDB.ReadXml(gFileSettings)
        Else
            ' With no file yet, an empty table with both columns lets the Select below run and
            ' find no rows.
            DataDB.Tables.Add("Settings")
            DataDB.Tables(0).Columns.Add("Key", GetType(String))
            DataDB.Tables(0).Columns.Add("Value", GetType(String))
        End If

        ' Doubling single quotes keeps a key such as it's from ending the filter literal. Zero or
        ' several matches return the empty default.
        Dim DataR() As DataRow = DataDB.Tables("Settings").Select("Key = '" & Replace(Key, "'", "''") & "'")
        If DataR.Length = 1 Then
            SettingValue = DataR(0).Item("Value").ToString
        End If

        Return SettingValue

    End Function

    Public Sub gSetSetting(ByVal Key As String, ByVal Value As String)

        Dim DataDB As DataSet
        Dim R As DataRow

        DataDB = New DataSet

        If File.Exists(gFileSettings) Then
            DataDB.ReadXml(gFileSettings)
        Else
            DataDB.Tables.Add("Settings")
            DataDB.Tables(0).Columns.Add("Key", GetType(String))
            DataDB.Tables(0).Columns.Add("Value", GetType(String))
        End If

        Dim DataR() As DataRow = DataDB.Tables(0).Select("Key = '" & Replace(Key, "'", "''") & "'")

        ' When several rows share the key, none is changed and one more is appended.
        If DataR.Length = 1 Then
            DataR(0).Item("Value") = Value
        Else
            R = DataDB.Tables("Settings").NewRow
            R.Item("Key") = Key
            R.Item("Value") = Value
            DataDB.Tables("Settings").Rows.Add(R)
        End If

        ' Creates the file on first save.
        DataDB.WriteXml(gFileSettings)

    End Sub

End Module
