' Stand-in for Windows Script Host's WScript.Shell COM object, which CreateShortcut of PelviRel
' makes with CreateObject("WScript.Shell"). There is no COM here: CreateObject finds this class by
' its ProgId in the DLL beside the program. Only the members that the program calls.
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class Shell

    ''' <summary>Replaces each %NAME% by the value of the environment variable NAME.</summary>
    Public Function ExpandEnvironmentStrings(ByVal Text As String) As String
        Return Environment.ExpandEnvironmentVariables(Text)
    End Function

    Public Function CreateShortcut(ByVal PathName As String) As Shortcut
        Return New Shortcut With {.FullName = PathName}
    End Function

End Class

''' <summary>A shortcut file: Save writes its values as plain text at FullName.</summary>
Public Class Shortcut
    Public FullName As String
    Public TargetPath As String
    Public WorkingDirectory As String
    Public WindowStyle As Integer

    Public Sub Save()
        IO.File.WriteAllText(FullName, "TargetPath=" & TargetPath & vbLf & "WorkingDirectory=" & WorkingDirectory & vbLf & "WindowStyle=" & WindowStyle & vbLf)
    End Sub
End Class
