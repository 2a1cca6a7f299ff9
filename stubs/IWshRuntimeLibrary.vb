' Stand-in for the Windows Script Host COM library (IWshRuntimeLibrary) that snDash uses to put a
' shortcut in the Startup folder: the shell makes a shortcut, and Save writes it as a small file
' that names its target.
Namespace IWshRuntimeLibrary

    <Runtime.InteropServices.ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(ByVal sPath As String) As Object
            Return New WshShortcut(sPath)
        End Function
    End Class

    Public Class WshShortcut
        Private ReadOnly sFullName As String
        Public Property TargetPath As String = ""

        Public Sub New(ByVal sPath As String)
            sFullName = sPath
        End Sub

        Public Sub Save()
            IO.File.WriteAllText(sFullName, "[InternetShortcut]" & vbCrLf & "URL=file://" & TargetPath & vbCrLf)
        End Sub
    End Class

End Namespace
