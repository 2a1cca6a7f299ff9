Imports CommonLibrary

''' <summary>
''' The licence record of one product (read by clsLicenseInfo) and the licence check.
''' Stand-in: verifying a licence key or granting a trial is the maker's licence engine, which can't
''' be had here, so this check always refuses. LicenseType and DaysLeft are 0 whatever is stored, and
''' no key or trial is accepted.
''' </summary>
Public Class clsVelbeVel
    Inherits clsLicenseInfo

    Private ReadOnly sRegRoot As String

    Public Sub New(ByVal sNRegPath As String, ByVal sNAppPath As String, ByVal sNSource As String, ByVal sNPwrd As String)
        MyBase.New(sNRegPath, sNAppPath, sNSource, sNPwrd)
        sRegRoot = sNRegPath
    End Sub

    ''' <summary>No install record (serial number) is stored yet for this product.</summary>
    Public ReadOnly Property NewInstall As Boolean
        Get
            Return SerialNO.Length = 0
        End Get
    End Property

    Public ReadOnly Property LicenseType As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property DaysLeft As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>Stores a new serial number and this workstation's id; says whether both were stored.</summary>
    Public Function SaveNewInstall() As Boolean
        Dim b64 As Boolean = Environment.Is64BitOperatingSystem
        Dim sSerial As String = Guid.NewGuid().ToString("N").Substring(0, 16).ToUpper
        Return RegValueWrite(RegistryRootKeys.HKEY_LOCAL_MACHINE, sRegRoot, "Serial Number", sSerial, b64) AndAlso
            RegValueWrite(RegistryRootKeys.HKEY_LOCAL_MACHINE, sRegRoot, "WStation ID", HashString(Environment.MachineName), b64)
    End Function

    Public Function Activate(ByVal sKey As String) As Boolean
        Return False
    End Function

    Public Function StartTrial() As Boolean
        Return False
    End Function

End Class
