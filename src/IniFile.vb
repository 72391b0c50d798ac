''' <summary>
''' Reads an INI file: [Section] lines, each followed by its Key=Value lines.
''' </summary>
Public Class IniFile

    Private ReadOnly Lines As String()

    Public Sub New(ByVal Path As String)
        Lines = IO.File.ReadAllLines(Path, System.Text.Encoding.UTF8)
    End Sub

    ''' <summary>
    ''' The value of Key in Section, or Nothing when the section or the key is missing.
    ''' </summary>
    Public Function ReadValue(ByVal Section As String, ByVal Key As String) As String
        Dim InSection As Boolean = False
        For Each Line As String In Lines
            Line = Line.Trim()
            If Line.StartsWith("[") And Line.EndsWith("]") Then
                InSection = (Line.Substring(1, Line.Length - 2) = Section)
            ElseIf InSection And Line.Contains("=") Then
                Dim Pair As String() = Line.Split(New Char() {"="c}, 2)
                If Pair(0).Trim() = Key Then Return Pair(1).Trim()
            End If
        Next
        Return Nothing
    End Function

End Class
