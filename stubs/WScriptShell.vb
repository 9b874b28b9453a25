' Stand-in for Windows Script Host's WScript.Shell, which Windows gives through COM and this machine lacks.
' CreateObject("WScript.Shell") finds it by its ProgId; App.vbproj compiles it in when not building on
' Windows. Save writes the shortcut's target, arguments and icon into the link file as "Name=Value" lines.
<Runtime.InteropServices.ProgId("WScript.Shell")>
Public Class WshShell
    Public Function CreateShortcut(ByVal PathLink As String) As WshShortcut
        Return New WshShortcut With {.FullName = PathLink}
    End Function
End Class

Public Class WshShortcut
    Public Property FullName As String
    Public Property TargetPath As String = ""
    Public Property Arguments As String = ""
    Public Property IconLocation As String = ""

    Public Sub Save()
        IO.File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments, "IconLocation=" & IconLocation})
    End Sub
End Class
