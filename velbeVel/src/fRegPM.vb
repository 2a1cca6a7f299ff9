''' <summary>
''' Registration window for STN, PHM and THM: shows the install's serial number, workstation and
''' registered user, takes a licence key, and offers a trial when bAllowTrial is set.
''' </summary>
Public Class fRegPM

    Public bAllowTrial As Boolean = False
    Public sAppName As String = ""
    Public sAppPath As String = ""
    Public sUIAppCode As String = ""
    Protected oLicense As clsVelbeVel

    Public Sub Initialize(ByVal l As clsVelbeVel)
        oLicense = l
        lbSerial.Text = "Serial Number: " & l.SerialNO
        lbWStation.Text = "Workstation: " & l.WStationID
        lbUser.Text = "Registered To: " & l.User.Trim
        btnTrial.Visible = bAllowTrial
    End Sub

    Private Sub btnRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRegister.Click
        If txKey.Text.Trim.Length = 0 Then
            lbMessage.Text = "Please enter your license key."
        ElseIf oLicense.Activate(txKey.Text.Trim) Then
            Me.DialogResult = DialogResult.OK
        Else
            lbMessage.Text = "This license key could not be verified."
        End If
    End Sub

    Private Sub btnTrial_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTrial.Click
        If oLicense.StartTrial() Then
            Me.DialogResult = DialogResult.OK
        Else
            lbMessage.Text = "A trial license could not be started."
        End If
    End Sub

End Class
