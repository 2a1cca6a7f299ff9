' Stand-in for the RegHelper assembly: reads one value from HKEY_LOCAL_MACHINE in the registry view
' the flag names (256 the 64-bit view, 512 the 32-bit view).
Namespace RegHelper

    Public Class RegReader
        Public Shared Function GetWindowsProuctID(ByVal iFlag As Integer, ByVal sValueName As String, ByVal sKeyPath As String) As String
            Dim eView As RegistryView = If(iFlag = 256, RegistryView.Registry64, RegistryView.Registry32)
            Using k As RegistryKey = RegistryKey.OpenBaseKey(RegistryHive.LocalMachine, eView).OpenSubKey(sKeyPath.Replace("\\", "\"))
                If k Is Nothing Then Return ""
                Return CStr(k.GetValue(sValueName, ""))
            End Using
        End Function
    End Class

End Namespace
