' Stand-in for the Windows Script Host object model (IWshRuntimeLibrary): WshShell.CreateShortcut and
' the shortcut it returns. Save writes the shortcut's settings as a small text file at its path.
Namespace IWshRuntimeLibrary
    Public Interface IWshShortcut
        Property TargetPath As String
        Property WindowStyle As Integer
        Property Description As String
        Property WorkingDirectory As String
        Property IconLocation As String
        Property Arguments As String
        Sub Save()
    End Interface

    Public Class WshShell
        ''' <summary>
        ''' Any path is accepted here, where the real CreateShortcut raises an error unless the path
        ''' ends in .lnk or .url.
        ''' </summary>
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut
        Private ReadOnly m_Path As String
        Public Property TargetPath As String Implements IWshShortcut.TargetPath
        Public Property WindowStyle As Integer Implements IWshShortcut.WindowStyle
        Public Property Description As String Implements IWshShortcut.Description
        Public Property WorkingDirectory As String Implements IWshShortcut.WorkingDirectory
        Public Property IconLocation As String Implements IWshShortcut.IconLocation
        Public Property Arguments As String Implements IWshShortcut.Arguments

        Public Sub New(ByVal path As String)
            m_Path = path
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            System.IO.File.WriteAllLines(m_Path, New String() {"[Shortcut]", "TargetPath=" & TargetPath,
                "Arguments=" & Arguments, "WorkingDirectory=" & WorkingDirectory, "IconLocation=" & IconLocation,
                "WindowStyle=" & WindowStyle, "Description=" & Description})
        End Sub
    End Class
End Namespace
