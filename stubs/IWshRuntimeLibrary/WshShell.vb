' Stand-in for the Windows Script Host object model (the COM library IWshRuntimeLibrary), which this
' machine lacks. It keeps only what NorvaTro calls: WshShell.CreateShortcut and the shortcut's
' TargetPath, WorkingDirectory, IconLocation and Save. Save writes a plain text desktop entry, not a
' Windows .lnk file.

Public Interface WshShell
    Function CreateShortcut(ByVal PathLink As String) As Object
End Interface

Public Interface IWshShortcut
    Property TargetPath As String
    Property WorkingDirectory As String
    Property IconLocation As String
    Sub Save()
End Interface

Public Class WshShellClass
    Implements WshShell

    Public Function CreateShortcut(ByVal PathLink As String) As Object Implements WshShell.CreateShortcut
        Return New WshShortcut With {.FullName = PathLink}
    End Function
End Class

Public Class WshShortcut
    Implements IWshShortcut

    Public FullName As String
    Public Property TargetPath As String Implements IWshShortcut.TargetPath
    Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
    Public Property IconLocation As String Implements IWshShortcut.IconLocation

    Public Sub Save() Implements IWshShortcut.Save
        IO.File.WriteAllLines(FullName, {"[Desktop Entry]", "Type=Application", "Exec=" & TargetPath,
                                         "Path=" & WorkingDirectory, "Icon=" & IconLocation})
    End Sub
End Class
