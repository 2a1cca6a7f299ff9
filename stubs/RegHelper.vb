' Stand-in for the RegHelper assembly: reads one value from HKEY_LOCAL_MACHINE in the registry view
' the flag names (256 the 64-bit view, 512 the 32-bit view), through CommonLibrary's reader.
Namespace RegHelper

    Public Class RegReader
        Public Shared Function GetWindowsProuctID(ByVal iFlag As Integer, ByVal sValueName As String, ByVal sKeyPath As String) As String
            Return CommonLibrary.modCommon.RegValueRead(0, sKeyPath, sValueName, iFlag = 256)
        End Function
    End Class

End Namespace
