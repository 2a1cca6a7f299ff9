' Holds one installation's registration details as mostly read-only properties, filled by the
' constructor from one of two sources. Given a registry path and an application path,
' LoadFromRegistry reads the key, serial numbers and workstation ID from the registry. It derives
' the license type from the key, takes the version from My.Application.Info, merges user contact
' fields from setting files and reads the Windows product ID. Given a source text and an access
' code, LoadFromString instead parses name=value lines. Constructor and registry-load failures are
' shown in a message box with a step number and rethrown, while individual reads swallow their own
' errors and leave the field empty.
Imports CommonLibrary

Public Class clsLicenseInfo

    ''' <summary>
    ''' Every field starts as an empty string or zero, so the Length checks in the properties and
    ''' readers never meet Nothing from these defaults.
    ''' </summary>
    Private sRLKey As String = ""
    ''' <summary>
    ''' License type code set from characters 10 to 13 of a 28-character key. It stays at its
    ''' previous value, 0 on a fresh object, when the key has another length or an unlisted code.
    ''' </summary>
    Private iRegLType As Integer = 0
    Private sRCompanyName As String = ""
    Private sRAddress01 As String = ""
    Private sRAddress02 As String = ""
    Private sRCity As String = ""
    Private sRState As String = ""
    Private sRZip As String = ""
    Private sRFirst As String = ""
    Private sRLast As String = ""
    Private sREMail As String = ""
    Private sRPhone As String = ""
    Private sRHomePage As String = ""
    Private sRSerialNo As String = ""
    Private sRTLSerialNoHex As String = ""
    Private sAppCode As String = ""
    Private sAppVer As String = ""
    Private sRWinID As String = ""
    Private sRWStationID As String = ""
    Private sPCName As String = ""
    Private sRLMatrix As String = ""

    Public ReadOnly Property LKey As String
        Get
            Return sRLKey
        End Get
    End Property
    Friend ReadOnly Property RegLKType As Integer
        Get
            Return iRegLType
        End Get
    End Property
    Public ReadOnly Property CompanyName As String
        Get
            Return sRCompanyName
        End Get
    End Property
    Public ReadOnly Property Address01 As String
        Get
            Return sRAddress01
        End Get
    End Property
    Public ReadOnly Property Address02 As String
        Get
            Return sRAddress02
        End Get
    End Property
    Public ReadOnly Property City As String
        Get
            Return sRCity
        End Get
    End Property
    Public ReadOnly Property State As String
        Get
            Return sRState
        End Get
    End Property
    Public ReadOnly Property Zip As String
        Get
            Return sRZip
        End Get
    End Property
    ''' <summary>
    ''' Builds a multi-line block. The company and address lines are added only when non-empty, each
    ''' ending in CRLF. The city line is always appended, so with every field empty the result is a
    ''' comma followed by two spaces.
    ''' </summary>
    Public ReadOnly Property Company As String
        Get
            Dim sb As New System.Text.StringBuilder("")
            If CompanyName.Length > 0 Then sb.Append(CompanyName & vbCrLf)
            If Address01.Length > 0 Then sb.Append(Address01 & vbCrLf)
            If Address02.Length > 0 Then sb.Append(Address02 & vbCrLf)
            sb.Append(City & ", " & State & " " & Zip)
            Return sb.ToString
        End Get
    End Property
    Public ReadOnly Property FirstName As String
        Get
            Return sRFirst
        End Get
    End Property
    Public ReadOnly Property LastName As String
        Get
            Return sRLast
        End Get
    End Property
    ''' <summary>
    ''' With both names empty this returns a single space, not an empty string.
    ''' </summary>
    Public ReadOnly Property User As String
        Get
            Return FirstName & " " & LastName
        End Get
    End Property
    Public ReadOnly Property EMail As String
        Get
            Return sREMail
        End Get
    End Property
    Public ReadOnly Property Phone As String
        Get
            Return sRPhone
        End Get
    End Property
    Public ReadOnly Property WebPage As String
        Get
            Return sRHomePage
        End Get
    End Property
    Public ReadOnly Property SerialNO As String
        Get
            Return sRSerialNo
        End Get
    End Property
    Public ReadOnly Property TLSerialNO As String
        Get
            Return sRTLSerialNoHex
        End Get
    End Property
    ''' <summary>
    ''' Filled lazily from the key. For a 28-character key it takes the three characters at index 7
    ''' to 9 and caches them in sAppCode. A code already set by LoadFromString is non-empty, so it
    ''' wins over the key.
    ''' </summary>
    Public ReadOnly Property ApplicationCode As String
        Get
            If sAppCode.Length = 0 AndAlso LKey.Length = 28 Then
                sAppCode = LKey.Substring(7, 3)
            End If
            Return sAppCode
        End Get
    End Property
    Public ReadOnly Property AppVersion As String
        Get
            Return sAppVer
        End Get
    End Property
    ''' <summary>
    ''' Returns the text before the first dot, so "3.12" gives "3". A version with no dot, including
    ''' the empty default, is returned whole.
    ''' </summary>
    Public ReadOnly Property AppMajorVer As String
        Get
            If sAppVer.IndexOf("."c) > -1 Then
                Return sAppVer.Substring(0, sAppVer.IndexOf("."c))
            Else
                Return sAppVer
            End If
        End Get
    End Property
    Public ReadOnly Property WinID As String
        Get
            Return sRWinID
        End Get
    End Property
    Public ReadOnly Property WStationID As String
        Get
            Return sRWStationID
        End Get
    End Property
    Public ReadOnly Property RPCName As String
        Get
            Return sPCName
        End Get
    End Property
    ''' <summary>
    ''' The only property with a setter, so callers can replace the matrix after loading.
    ''' </summary>
    Public Property LMatrix As String
        Get
            Return sRLMatrix
        End Get
        Set(value As String)
            sRLMatrix = value
        End Set
    End Property

    'Needs: a reference to the RegHelper.dll file
    Private Sub LoadFromRegistry(ByVal RegistryPath As String, ByVal sAppPath As String)
        ' Step marker that is advanced as the load proceeds and shown in the message box if
        ' anything fails.
        Dim iError As Integer = 889
        Try
            Dim bIs64BitOS = Environment.Is64BitOperatingSystem
            ' An empty path throws before any read; the catch below shows it with step 889 and
            ' rethrows.
            If RegistryPath.Length = 0 Then Throw New ApplicationException("Invalid Registry Path (813)")
            'Licensing Information
            sRLKey = ""
            iError = 895
            ' Each registry read has its own empty Try, so a missing value leaves that field blank
            ' instead of aborting the whole load.
            Try : sRLKey = RegValueRead(1548, RegistryPath, "License Key", bIs64BitOS) : Catch ex As Exception : End Try
            iError = 901
            ' For example, a 28-character key whose characters 10 to 13 are "30DW" gives type 3.
            ' Keys of any other length skip typing entirely.
            If sRLKey.Length = 28 Then
                Select Case sRLKey.Substring(10, 4)
                    Case "TLDW" : iRegLType = 5 'Time Limited License
                    Case "01DW" : iRegLType = 1 'Next Install License
                    Case "00DW" : iRegLType = 0 'New Install License
                    Case "30DW" : iRegLType = 3 'DEMO License
                    Case "PPDW" : iRegLType = 7
                    Case "LGDW" : iRegLType = 9
                    Case Else
                End Select
            End If
            iError = 920
            sRSerialNo = ""
            Try : sRSerialNo = RegValueRead(1548, RegistryPath, "Serial Number", bIs64BitOS) : Catch ex As Exception : End Try
            iError = 928
            sRTLSerialNoHex = ""
            ' The time-limited serial is read only for type 5, that is, a key whose type segment
            ' is "TLDW"; otherwise it stays empty.
            If RegLKType = 5 Then
                Try : sRTLSerialNoHex = RegValueRead(1548, RegistryPath, "Time Limited Serial Number", bIs64BitOS) : Catch ex As Exception : End Try
            End If
            iError = 938
            sRLMatrix = ""
            Try
                If LMatrix.Length > 0 Then sRLMatrix = RegValueRead(1548, RegistryPath, "LicenseMatrix", bIs64BitOS)
            Catch ex As Exception
            End Try
            ' Built as Major.Minor from the application info, so version 2.5.x.y gives "2.5"; the
            ' registry is not consulted.
            Me.sAppVer = My.Application.Info.Version.Major.ToString & "." & My.Application.Info.Version.Minor.ToString
            sRWStationID = ""
            Try : sRWStationID = RegValueRead(1548, RegistryPath, "WStation ID", bIs64BitOS) : Catch ex As Exception : End Try
            iError = 956
            ' User details come from three files in order. Each field is filled only while still
            ' empty, so the first source with a non-blank value wins: UInfo.bin, then LUInfo.bin
            ' in the application folder, then pelroriaUInfo.bin in its parent folder.
            ReadUserInfo()
            iError = 958
            'Need to read UInfo
            ReadBINFile(sAppPath, False)
            iError = 960
            ' With bParent True the file is looked for in the parent of sAppPath. A failure to
            ' resolve that folder ends in ReadBINFile's own empty catch.
            ReadBINFile(sAppPath, True)
            iError = 962

            'Get the Windows License ID
            Try
                Dim lOSFlag As Integer
                ' The flag passed to RegHelper depends only on whether the operating system is
                ' 64-bit.
                If bIs64BitOS Then
                    lOSFlag = 256
                Else
                    lOSFlag = 512
                End If
                sRWinID = RegHelper.RegReader.GetWindowsProuctID(lOSFlag, "ProductId", "SOFTWARE\\Microsoft\\Windows NT\\CurrentVersion")
                ' An empty result from RegHelper falls back to a direct registry read of the same
                ' key. Failures here are not swallowed: the outer handler shows them with step
                ' 962, and the constructor then shows them again with step 1087 before rethrowing.
                If sRWinID.Length = 0 Then
                    sRWinID = RegValueRead(1548, "SOFTWARE\\Microsoft\\Windows NT\\CurrentVersion", "Productid", bIs64BitOS)
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Catch ex As Exception
            MsgBox(ex.Message & " (" & iError.ToString & ")")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Reads UInfo.bin under the common application data folder, and only when the file exists.
    ''' Keys are lower-cased before matching and values are trimmed. A field is assigned only while
    ''' still empty, so a value loaded earlier is never overwritten. Any exception is ignored,
    ''' leaving the fields as they were.
    ''' </summary>
    Private Sub ReadUserInfo()
        Try
            Dim sAppFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            Dim sFileName As String = sAppFolder & "\cylaZa\UInfo.bin"
            If IO.File.Exists(sFileName) Then
                Dim d As Dictionary(Of String, String) = ReadSettingBINFile(sFileName, "="c)
                For Each s As KeyValuePair(Of String, String) In d

                    Select Case s.Key.ToLower
                        Case "company name"
                            If sRCompanyName.Length = 0 Then sRCompanyName = s.Value.Trim
                        Case "address01"
                            If sRAddress01.Length = 0 Then sRAddress01 = s.Value.Trim
                        Case "address02"
                            If sRAddress02.Length = 0 Then sRAddress02 = s.Value.Trim
                        Case "city"
                            If sRCity.Length = 0 Then sRCity = s.Value.Trim
                        Case "state"
                            If sRState.Length = 0 Then sRState = s.Value.Trim
                        Case "zip"
                            If sRZip.Length = 0 Then sRZip = s.Value.Trim
                        Case "first name"
                            If sRFirst.Length = 0 Then sRFirst = s.Value.Trim
                        Case "last name"
                            If sRLast.Length = 0 Then sRLast = s.Value.Trim
                        Case "email"
                            If sREMail.Length = 0 Then sREMail = s.Value.Trim
                        Case "phone"
                            If sRPhone.Length = 0 Then sRPhone = s.Value.Trim
                        Case "web page"
                            If sRHomePage.Length = 0 Then sRHomePage = s.Value.Trim
                    End Select
                Next

            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same key mapping and first-value-wins rule as ReadUserInfo, but without an
    ''' existence check. Whatever ReadSettingBINFile does with a missing file, any exception it
    ''' raises is swallowed here, and no fields change.
    ''' </summary>
    Private Sub ReadBINFile(ByVal sAppPath As String, ByVal bParent As Boolean)
        Try
            Dim sFileName As String
            If bParent Then
                Dim sParent As String
                sParent = IO.Directory.GetParent(sAppPath).FullName
                sFileName = sParent & "\pelroriaUInfo.bin"
            Else
                sFileName = sAppPath & "\LUInfo.bin"
            End If
            Dim d As Dictionary(Of String, String) = ReadSettingBINFile(sFileName, "="c)
            For Each s As KeyValuePair(Of String, String) In d

                Select Case s.Key.ToLower
                    Case "company name"
                        If sRCompanyName.Length = 0 Then sRCompanyName = s.Value.Trim
                    Case "address01"
                        If sRAddress01.Length = 0 Then sRAddress01 = s.Value.Trim
                    Case "address02"
                        If sRAddress02.Length = 0 Then sRAddress02 = s.Value.Trim
                    Case "city"
                        If sRCity.Length = 0 Then sRCity = s.Value.Trim
                    Case "state"
                        If sRState.Length = 0 Then sRState = s.Value.Trim
                    Case "zip"
                        If sRZip.Length = 0 Then sRZip = s.Value.Trim
                    Case "first name"
                        If sRFirst.Length = 0 Then sRFirst = s.Value.Trim
                    Case "last name"
                        If sRLast.Length = 0 Then sRLast = s.Value.Trim
                    Case "email"
                        If sREMail.Length = 0 Then sREMail = s.Value.Trim
                    Case "phone"
                        If sRPhone.Length = 0 Then sRPhone = s.Value.Trim
                    Case "web page"
                        If sRHomePage.Length = 0 Then sRHomePage = s.Value.Trim
                End Select
            Next

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The access code is accepted only if its hash matches the fixed value. A mismatch throws, but
    ''' this method's own catch swallows it, so the object keeps its defaults and the constructor
    ''' still returns normally.
    ''' </summary>
    Private Sub LoadFromString(ByVal sSource As String, ByVal sPwrd As String)
        Try
            If HashString(sPwrd) <> "E53E8134ED71D70FE6E625BACDFC9096" Then Throw New ApplicationException("Invalid Access Code (907)")

            ' Lines are split on line feed only. Names are compared with lower-case literals as
            ' clsSetting returns them, and unknown names are ignored.
            Dim l As List(Of String) = New List(Of String)(sSource.Split(vbLf))
            For Each s As String In l
                Dim st As clsSetting = New clsSetting(s, "="c)
                Select Case st.Name
                    Case "workstation id"
                        sRWStationID = st.Value
                    Case "serial number"
                        sRSerialNo = st.Value
                    Case "application code"
                        sAppCode = st.Value
                    Case "version"
                        sAppVer = st.Value
                    Case "tl serial"
                        sRTLSerialNoHex = st.Value
                    Case Else
                End Select
            Next
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Registry loading wins when both the path and the application path are non-empty. Otherwise
    ''' the source-and-code pair is used, and with neither pair the constructor throws. Passing
    ''' Nothing for sNRegPath fails at Length and is shown with step 1084. Empty arguments reach the
    ''' explicit throw and are shown with 1093; both cases are then rethrown.
    ''' </summary>
    Public Sub New(ByVal sNRegPath As String, ByVal sNAppPath As String, ByVal sNSource As String, ByVal sNPwrd As String)
        Dim iError As Integer = 1084
        Try
            If sNRegPath.Length > 0 AndAlso sNAppPath.Length > 0 Then
                iError = 1087
                LoadFromRegistry(sNRegPath, sNAppPath)
            ElseIf sNSource.Length > 0 AndAlso sNPwrd.Length > 0 Then
                iError = 1090
                LoadFromString(sNSource, sNPwrd)
            Else
                iError = 1093
                Throw New ApplicationException("Invalid Creation Arguments")
            End If
            iError = 1111
        Catch ex As Exception
            MsgBox(ex.Message & " (" & iError.ToString & ")")
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Leaves every field at its default: empty strings and license type 0.
    ''' </summary>
    Public Sub New()

    End Sub

End Class
