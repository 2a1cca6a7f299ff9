<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fRegisterSimple
    Inherits fRegPM

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.lbWStation.Visible = False
        Me.lbUser.Visible = False
        Me.Name = "fRegisterSimple"
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
