' Stand-in for the CommonLibrary assembly that clsLicenseInfo and snDash call: the registry helpers,
' the name=value settings file reader and the string hash. Only the members the project calls.
Namespace CommonLibrary

    Public Module modCommon

        Public Enum RegistryRootKeys As Integer
            HKEY_LOCAL_MACHINE = &H80000002
        End Enum

        Private Function OpenKey(ByVal eRoot As RegistryRootKeys, ByVal sPath As String, ByVal b64 As Boolean, ByVal bWrite As Boolean) As RegistryKey
            Dim oBase As RegistryKey = RegistryKey.OpenBaseKey(CType(eRoot, RegistryHive), If(b64, RegistryView.Registry64, RegistryView.Registry32))
            Dim sKey As String = sPath.Replace("\\", "\").Trim("\"c)
            If bWrite Then Return oBase.CreateSubKey(sKey)
            Return oBase.OpenSubKey(sKey)
        End Function

        ''' <summary>Reads a value under HKEY_LOCAL_MACHINE; a missing key or value reads as "".</summary>
        Public Function RegValueRead(ByVal iErrLoc As Integer, ByVal sPath As String, ByVal sName As String, ByVal b64 As Boolean) As String
            Try
                Using k As RegistryKey = OpenKey(RegistryRootKeys.HKEY_LOCAL_MACHINE, sPath, b64, False)
                    If k Is Nothing Then Return ""
                    Return CStr(k.GetValue(sName, ""))
                End Using
            Catch ex As Exception
                Throw New ApplicationException(ex.Message & " (" & iErrLoc.ToString & ")", ex)
            End Try
        End Function

        Public Function RegValueWrite(ByVal eRoot As RegistryRootKeys, ByVal sPath As String, ByVal sName As String, ByVal sValue As String, ByVal b64 As Boolean) As Boolean
            Try
                Using k As RegistryKey = OpenKey(eRoot, sPath, b64, True)
                    k.SetValue(sName, sValue)
                End Using
                Return RegVelueExists(eRoot, sPath, sName, b64)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function RegValueRemove(ByVal eRoot As RegistryRootKeys, ByVal sPath As String, ByVal sName As String, ByVal b64 As Boolean) As Boolean
            Try
                Using k As RegistryKey = OpenKey(eRoot, sPath, b64, True)
                    k.DeleteValue(sName, False)
                End Using
                Return Not RegVelueExists(eRoot, sPath, sName, b64)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Function RegVelueExists(ByVal eRoot As RegistryRootKeys, ByVal sPath As String, ByVal sName As String, ByVal b64 As Boolean) As Boolean
            Try
                Using k As RegistryKey = OpenKey(eRoot, sPath, b64, False)
                    Return k IsNot Nothing AndAlso k.GetValue(sName) IsNot Nothing
                End Using
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Reads a file of name=value lines; a missing file throws.</summary>
        Public Function ReadSettingBINFile(ByVal sFileName As String, ByVal cSeparator As Char) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            For Each sLine As String In IO.File.ReadAllLines(sFileName)
                Dim st As New clsSetting(sLine, cSeparator)
                If st.Name.Length > 0 Then d(st.Name) = st.Value
            Next
            Return d
        End Function

        ''' <summary>MD5 of the string's UTF-8 bytes as upper-case hex.</summary>
        Public Function HashString(ByVal sSource As String) As String
            Using md5 As Security.Cryptography.MD5 = Security.Cryptography.MD5.Create()
                Return BitConverter.ToString(md5.ComputeHash(Text.Encoding.UTF8.GetBytes(sSource))).Replace("-", "")
            End Using
        End Function

    End Module

    ''' <summary>One "name=value" line split at the first separator.</summary>
    Public Class clsSetting
        Public ReadOnly Name As String = ""
        Public ReadOnly Value As String = ""

        Public Sub New(ByVal sLine As String, ByVal cSeparator As Char)
            Dim i As Integer = sLine.IndexOf(cSeparator)
            If i < 0 Then Return
            Name = sLine.Substring(0, i).Trim
            Value = sLine.Substring(i + 1).Trim
        End Sub
    End Class

End Namespace
