' Reads an ADIF log file and turns each QSO record into one semicolon-separated string of eleven
' fields in a fixed order. The shared reader skips the header up to its end-of-header tag, then
' gathers lines into a buffer until an end-of-record tag. It extracts each wanted field with a
' regular expression and adds the finished row to the result list. A private property builds a
' header block in the same tag format, and the two share no state.
Imports System
Imports System.IO
Imports System.Text.RegularExpressions


Public Class Adif

    ''' <summary>
    ''' Builds a hash-commented banner stamped with the current local time, followed by ADIF header
    ''' fields closed by the end-of-header tag. Each number after a colon is the character count of
    ''' the value after it (14 for the program id), so changing a value means changing its count.
    ''' </summary>
    Private ReadOnly Property GetFileAdifHeader As String
        Get
            Dim strFileHeader As String = String.Empty
            Dim strTimeStamp As String = String.Empty

            strTimeStamp = Convert.ToString(Now)

            strFileHeader = "#++" & vbCrLf
            strFileHeader = strFileHeader & "#" & vbCrLf
            strFileHeader = strFileHeader & "#   CALLSIGN HUNTER by zaldeRel" & vbCrLf
            strFileHeader = strFileHeader & "#   http://www.elravik.com" & vbCrLf
            strFileHeader = strFileHeader & "#" & vbCrLf
            strFileHeader = strFileHeader & "#  " & strTimeStamp & vbCrLf
            strFileHeader = strFileHeader & "#" & vbCrLf
            strFileHeader = strFileHeader & "#--" & vbCrLf & vbCrLf
            strFileHeader = strFileHeader & "<ADIF_VERS:3>2.2" & vbCrLf
            strFileHeader = strFileHeader & "<PROGRAMID:14>CallsignHunter" & vbCrLf
            strFileHeader = strFileHeader & "<PROGRAMVERSION:11>Version 1.0" & vbCrLf
            strFileHeader = strFileHeader & "<EOH>" & vbCrLf

            Return strFileHeader
        End Get
    End Property


    ''' <summary>
    ''' Returns one string per record, or Nothing after showing a message box when the file is
    ''' missing or any exception occurs, so callers must check for Nothing.
    ''' </summary>
    Public Shared Function GetListQsoFromAdif(ByVal filename As String) As List(Of String)

        Dim listStr As New List(Of String)
        Dim readFile As StreamReader = Nothing

        Dim strLine As String = String.Empty
        Dim strBuffQso As String = String.Empty
        Dim strQso As String = String.Empty
        Dim strErrorMessage As String = String.Empty
        Dim strRegEx As String = String.Empty
        Dim strDay As String = String.Empty
        Dim strMonth As String = String.Empty
        Dim strYear As String = String.Empty
        Dim strBuffEoh As String = String.Empty

        Dim matchAdifField As MatchCollection = Nothing

        Dim compId As New ArrayList
        Dim count As Integer = 0

        ' This order sets the column order of every row, and the date must stay first because its
        ' case replaces the row instead of appending to it.
        compId.Add("<qso_date")
        compId.Add("<call")
        compId.Add("<gridsquare")
        compId.Add("<band")
        compId.Add("<mode")
        compId.Add("<country")
        compId.Add("<dxcc")
        compId.Add("<state")
        compId.Add("<cnty")
        compId.Add("<lat")
        compId.Add("<lon")

        If Not File.Exists(filename) Then
            strErrorMessage = "CLASS: Adif" & Environment.NewLine
            strErrorMessage = strErrorMessage & "FUNCTION: GetListQsoFromAdif" & Environment.NewLine
            strErrorMessage = strErrorMessage & "ERROR: File Adif not exist." & Environment.NewLine
            MessageBox.Show(strErrorMessage, "ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        Else
            Try
                readFile = New StreamReader(filename)

                strLine = readFile.ReadLine

                ' Only a line ending in the all-upper or all-lower end-of-header tag stops this
                ' loop, so a file without one is read to its end and yields an empty list.
                While Not strLine Is Nothing

                    strBuffEoh = strBuffEoh & strLine

                    If strLine.EndsWith("<EOH>") Or strLine.EndsWith("<eoh>") Then Exit While

                    strLine = readFile.ReadLine

                End While

                strLine = readFile.ReadLine

                While Not strLine Is Nothing

                    ' Lines are joined with no separator, so a record may span several lines.
                    strBuffQso = strBuffQso & strLine

                    If strLine.EndsWith("<EOR>") Or strLine.EndsWith("<eor>") Then

                        For count = 0 To compId.Count - 1

                            ' Group 1 is the tag and group 2 its declared length. The lazy part
                            ' skips an optional type letter up to the closing bracket. Group 3
                            ' takes the value up to the next tag or a whitespace control
                            ' character. The declared length is not used to cut the value.
                            strRegEx = "(" & compId.Item(count).ToString & "):([0-9]+).*?>([^<\t\n\r\f\v$]+)"

                            matchAdifField = Regex.Matches(strBuffQso, strRegEx, RegexOptions.IgnoreCase)

                            ' Only the first occurrence of a field in the record is used.
                            If matchAdifField.Count > 0 Then

                                Select Case compId.Item(count).ToString.ToUpper

                                    Case "<QSO_DATE"
                                        ' Turns the eight-digit year-month-day value into
                                        ' day/month/year.
                                        strYear = matchAdifField(0).Groups(3).Value.Substring(0, 4)
                                        strMonth = matchAdifField(0).Groups(3).Value.Substring(4, 2)
                                        strDay = matchAdifField(0).Groups(3).Value.Substring(6, 2)
                                        strQso = strDay & "/" & strMonth & "/" & strYear & ";"
                                    Case "<CALL"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<GRIDSQUARE"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<BAND"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<MODE"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<COUNTRY"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<DXCC"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<STATE"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<CNTY"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<LAT"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case "<LON"
                                        strQso = strQso & matchAdifField(0).Groups(3).Value.Trim.ToUpper & ";"
                                    Case Else

                                End Select

                            Else
                                strQso = strQso & ";"
                            End If

                        Next

                        ' Drops the trailing separator, since a missing field still adds an empty
                        ' column. A record with a date, CALL x1abc and BAND 20m gives the date,
                        ' X1ABC, an empty column, 20M and seven more empty columns: eleven fields
                        ' joined by ten semicolons.
                        strQso = strQso.Remove(strQso.LastIndexOf(";"))

                        listStr.Add(strQso)

                        strBuffQso = String.Empty
                        strQso = String.Empty

                    End If

                    strLine = readFile.ReadLine

                End While

            Catch ex As Exception
                ' Takes the line number from the innermost frame of the exception's stack trace,
                ' which is 0 when no debug information is available.
                Dim st As New StackTrace(ex, True)
                Dim sf As StackFrame = st.GetFrame(0)
                Dim line As Integer = sf.GetFileLineNumber

                strErrorMessage = "CLASS: Adif" & Environment.NewLine
                strErrorMessage = strErrorMessage & "FUNCTION: GetListQsoFromAdif" & Environment.NewLine
                strErrorMessage = strErrorMessage & ("Line code: " & line & Environment.NewLine)
                strErrorMessage = strErrorMessage & "ERROR: " & ex.Message
                MessageBox.Show(strErrorMessage, "UNANDLED ERROR", MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return Nothing
            Finally
                ' Runs on every exit, including the early return, so the file is always closed.
                If Not readFile Is Nothing Then readFile.Close()
            End Try

            Return listStr
        End If
    End Function
End Class
