''' <summary>
''' Registration window for PSM: the fRegPM window, fading in by sngFadeInStep when shown.
''' </summary>
Public Class fPSRegister

    Public sngFadeInStep As Single = 0.0004

    Private Sub fPSRegister_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If sngFadeInStep <= 0 Then Return
        For sngOpacity As Single = 0 To 1 Step sngFadeInStep
            Me.Opacity = sngOpacity
        Next
        Me.Opacity = 1
    End Sub

End Class
