<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fRegPM
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lbSerial = New System.Windows.Forms.Label()
        Me.lbWStation = New System.Windows.Forms.Label()
        Me.lbUser = New System.Windows.Forms.Label()
        Me.lbKey = New System.Windows.Forms.Label()
        Me.txKey = New System.Windows.Forms.TextBox()
        Me.lbMessage = New System.Windows.Forms.Label()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.btnTrial = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbSerial
        '
        Me.lbSerial.Location = New System.Drawing.Point(12, 12)
        Me.lbSerial.Name = "lbSerial"
        Me.lbSerial.Size = New System.Drawing.Size(400, 20)
        '
        'lbWStation
        '
        Me.lbWStation.Location = New System.Drawing.Point(12, 36)
        Me.lbWStation.Name = "lbWStation"
        Me.lbWStation.Size = New System.Drawing.Size(400, 20)
        '
        'lbUser
        '
        Me.lbUser.Location = New System.Drawing.Point(12, 60)
        Me.lbUser.Name = "lbUser"
        Me.lbUser.Size = New System.Drawing.Size(400, 20)
        '
        'lbKey
        '
        Me.lbKey.Location = New System.Drawing.Point(12, 92)
        Me.lbKey.Name = "lbKey"
        Me.lbKey.Size = New System.Drawing.Size(80, 20)
        Me.lbKey.Text = "License Key:"
        '
        'txKey
        '
        Me.txKey.Location = New System.Drawing.Point(96, 90)
        Me.txKey.Name = "txKey"
        Me.txKey.Size = New System.Drawing.Size(316, 20)
        '
        'lbMessage
        '
        Me.lbMessage.ForeColor = System.Drawing.Color.DarkRed
        Me.lbMessage.Location = New System.Drawing.Point(12, 120)
        Me.lbMessage.Name = "lbMessage"
        Me.lbMessage.Size = New System.Drawing.Size(400, 20)
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(156, 150)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(80, 26)
        Me.btnRegister.Text = "Register"
        '
        'btnTrial
        '
        Me.btnTrial.Location = New System.Drawing.Point(244, 150)
        Me.btnTrial.Name = "btnTrial"
        Me.btnTrial.Size = New System.Drawing.Size(80, 26)
        Me.btnTrial.Text = "Trial"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(332, 150)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 26)
        Me.btnClose.Text = "Close"
        '
        'fRegPM
        '
        Me.AcceptButton = Me.btnRegister
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(424, 188)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lbSerial, Me.lbWStation, Me.lbUser, Me.lbKey, Me.txKey, Me.lbMessage, Me.btnRegister, Me.btnTrial, Me.btnClose})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fRegPM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SOFTWARE REGISTRATION"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbSerial As System.Windows.Forms.Label
    Friend WithEvents lbWStation As System.Windows.Forms.Label
    Friend WithEvents lbUser As System.Windows.Forms.Label
    Friend WithEvents lbKey As System.Windows.Forms.Label
    Friend WithEvents txKey As System.Windows.Forms.TextBox
    Friend WithEvents lbMessage As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnTrial As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
