' Stand-in for IWshRuntimeLibrary, the Windows Script Host COM library that creates desktop
' shortcuts. No registry serves it and Linux has no .lnk format, so a shortcut's Save writes the
' fields that were set to the shortcut's path as plain text lines "Name=Value".
Namespace IWshRuntimeLibrary

    Public Enum WshWindowStyle
        WshNormalFocus = 1
    End Enum

    Public Interface IWshShortcut
        ReadOnly Property FullName As String
        Property TargetPath As String
        Property Arguments As String
        Property WorkingDirectory As String
        Property Hotkey As String
        Property WindowStyle As Integer
        Property Description As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShell
        Public Function CreateShortcut(PathLink As String) As IWshShortcut
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Public Class WshShortcut
        Implements IWshShortcut

        Public Sub New(path As String)
            FullName = path
        End Sub

        Public ReadOnly Property FullName As String Implements IWshShortcut.FullName
        Public Property TargetPath As String = "" Implements IWshShortcut.TargetPath
        Public Property Arguments As String = "" Implements IWshShortcut.Arguments
        Public Property WorkingDirectory As String = "" Implements IWshShortcut.WorkingDirectory
        Public Property Hotkey As String = "" Implements IWshShortcut.Hotkey
        Public Property WindowStyle As Integer = 1 Implements IWshShortcut.WindowStyle
        Public Property Description As String = "" Implements IWshShortcut.Description
        Public Property IconLocation As String = "" Implements IWshShortcut.IconLocation

        ' Writes the shortcut's fields to its path, replacing an earlier shortcut of the same name.
        Public Sub Save() Implements IWshShortcut.Save
            IO.File.WriteAllLines(FullName, {
                "TargetPath=" & TargetPath, "Arguments=" & Arguments,
                "WorkingDirectory=" & WorkingDirectory, "Hotkey=" & Hotkey,
                "WindowStyle=" & WindowStyle, "Description=" & Description,
                "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace
