' Stand-in for IWshRuntimeLibrary, Windows Script Host's shortcut maker, reached through COM,
' which this machine lacks. Save writes the shortcut file at the path that CreateShortcut was
' given, holding the target path as plain text rather than Windows' binary shortcut format.
Imports System.IO

Namespace IWshRuntimeLibrary

    Public Class WshShellClass
        Public Function CreateShortcut(ByVal pathLink As String) As WshShortcut
            Return New WshShortcut(pathLink)
        End Function
    End Class

    Public Class WshShortcut
        Private ReadOnly fullName As String

        Friend Sub New(ByVal pathLink As String)
            fullName = pathLink
        End Sub

        Public Property TargetPath As String

        Public Sub Save()
            File.WriteAllText(fullName, TargetPath)
        End Sub
    End Class

End Namespace
