<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fPSRegister
    Inherits fRegPM

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Name = "fPSRegister"
        Me.Opacity = 0
        Me.ResumeLayout(False)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
