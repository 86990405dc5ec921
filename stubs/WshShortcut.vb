' Stand-in for the Windows Script Host shortcut object (IWshRuntimeLibrary), a COM library that
' can't be had here. Save writes the shortcut file with the properties that were set, one
' "Name=Value" line each.
Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Property Description As String
        Property WorkingDirectory As String
        Property IconLocation As String
        Sub Save()
    End Interface

    Public Class WshShellClass
        Public Function CreateShortcut(path As String) As Object
            Return New WshShortcut(path)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut
        Private ReadOnly str_Path As String

        Public Sub New(path As String)
            str_Path = path
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property Description As String Implements IWshShortcut.Description
        Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String Implements IWshShortcut.IconLocation

        Public Sub Save() Implements IWshShortcut.Save
            Dim folder As String = System.IO.Path.GetDirectoryName(str_Path)
            If folder <> "" Then System.IO.Directory.CreateDirectory(folder)
            System.IO.File.WriteAllLines(str_Path, {
                "TargetPath=" & TargetPath,
                "Description=" & Description,
                "WorkingDirectory=" & WorkingDirectory,
                "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace
