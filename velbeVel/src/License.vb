''' <summary>
''' Runs the registration step for a host application. It first builds a clsVelbeVel license object
''' from the registry root and the application path. When that object reports a new install, it
''' saves the install and then rebuilds the object. It then picks a registration form by application
''' code, passes the license to the form through Initialize and shows the form modally. Any
''' exception is reported in a message box together with its inner message, and the function returns
''' False. Otherwise it returns True, whatever the user did in the dialog.
''' </summary>
Public Class License
    Public Const VARIANT_NONE As Integer = 0
    Public Const VARIANT_BRUSHED_ROUND As Integer = 1
    Public Function Register(ByVal sAppPath As String, ByVal sRegRoot As String, ByVal sAppName As String, ByVal sAppCode As String, Optional ByVal bAllowTemp As Boolean = False, Optional sngFadeInStep As Single = 0.0004, Optional ByVal iVariant As Integer = VARIANT_NONE) As Boolean
        Dim iErr As Integer = 8
        Try
            Dim l As clsVelbeVel = New clsVelbeVel(sRegRoot, sAppPath, "", "")
            If l.NewInstall Then
                If l.SaveNewInstall() = False Then Throw New ApplicationException("New License Creation FAILED (6)")
                ' Rebuilt with the same arguments, so the forms below receive license state read
                ' after SaveNewInstall succeeded rather than the object from before saving.
                l = New clsVelbeVel(sRegRoot, sAppPath, "", "")
            End If
            iErr = 18
            ' Each branch sets the form's properties before calling Initialize. ShowDialog blocks
            ' until the form closes, so Register returns only after the user finishes.
            Select Case sAppCode
                Case "PSM"
                    Dim p As New fPSRegister
                    ' Only the PSM form receives the fade-in step; the other forms ignore
                    ' sngFadeInStep.
                    p.sngFadeInStep = sngFadeInStep
                    p.bAllowTrial = bAllowTemp
                    p.sAppName = sAppName
                    p.sAppPath = sAppPath
                    p.sUIAppCode = sAppCode
                    p.Text = sAppName & " - SOFTWARE REGISTRATION"
                    p.Initialize(l)
                    p.ShowDialog()
                Case "THM01"
                    Dim t As fRegisterSimple = New fRegisterSimple
                    t.bAllowTrial = bAllowTemp
                    t.sAppName = sAppName
                    t.sAppPath = sAppPath
                    t.sUIAppCode = sAppCode
                    t.Text = sAppName & " - SOFTWARE REGISTRATION"
                    t.Initialize(l)
                    t.ShowDialog()
                ' These three codes share one form, and only STN also forces it to stay on top.
                Case "PHM", "THM", "STN"
                    iErr = 40
                    Dim f As fRegPM = New fRegPM
                    iErr = 43
                    f.bAllowTrial = bAllowTemp
                    f.sAppName = sAppName
                    f.sAppPath = sAppPath
                    f.sUIAppCode = sAppCode
                    If sAppCode = "STN" Then f.TopMost = True
                    f.Text = sAppName & " - SOFTWARE REGISTRATION"
                    iErr = 50
                    f.Initialize(l)
                    iErr = 53
                    f.ShowDialog()
                Case Else
                    Dim r As fRegister = New fRegister
            End Select
            Return True
        Catch ex As Exception
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.Message & " Inner: " & ex.InnerException.Message)
            Else
                MsgBox(ex.Message & " Inner: ")
            End If
            Return False
        End Try

    End Function
End Class
