' Keeps a note window reachable on its screen after it moves, and drives the buy button's pictures
' and click. Each button handler disposes the current image before assigning a fresh resource
' image, so the button cycles between normal, hover and pressed pictures. Every handler swallows
' any exception.
Partial Public Class fNote
    Inherits Form


    Private Sub fNote_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged
        Try
            ' Checks are skipped while bDrag is set or the window is minimized or maximized.
            If Not bDrag AndAlso WindowState = FormWindowState.Normal Then
                Note.ScreenArea = Screen.FromControl(Me).WorkingArea
                ' The top-left corner must lie inside the working area, leaving at least 30 pixels
                ' below and 50 to the right; for a 1920x1040 area at origin, Top 1011 fails.
                If Top < Note.ScreenArea.Top OrElse Left < Note.ScreenArea.Left OrElse
                    Top > Note.ScreenArea.Bottom - 30 OrElse Left > Note.ScreenArea.Right - 50 Then
                    ' Moves the note a third down and three quarters across: 1920x1040 gives Top
                    ' 346, Left 1440. Setting Top and Left raises this event again, but the new
                    ' spot passes the check.
                    Top = Note.ScreenArea.Top + Note.ScreenArea.Height \ 3
                    Left = Note.ScreenArea.Left + (3 * Note.ScreenArea.Width) \ 4
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub fNote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub picBuy_Click(sender As Object, e As EventArgs) Handles picBuy.Click
        Try
            Dim oCurPB As PictureBox = DirectCast(sender, PictureBox)
            If Not IsNothing(oCurPB.Image) Then
                oCurPB.Image.Dispose()
                oCurPB.Image = Nothing
            End If
            ' A click restores the normal image before launching the purchase page.
            oCurPB.Image = My.Resources.btnBuy30
            Process.Start("https://www.iportis.com/buynow.php?pid=PRODUCT_ID&noshop=1")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picBuy_MouseDown(sender As Object, e As MouseEventArgs) Handles picBuy.MouseDown
        Try
            Dim oCurPB As PictureBox = DirectCast(sender, PictureBox)
            If Not IsNothing(oCurPB.Image) Then
                oCurPB.Image.Dispose()
                oCurPB.Image = Nothing
            End If
            ' Shows the pressed image while the button is held.
            oCurPB.Image = My.Resources.btnBuy30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picBuy_MouseEnter(sender As Object, e As EventArgs) Handles picBuy.MouseEnter
        Try
            Dim oCurPB As PictureBox = DirectCast(sender, PictureBox)
            If Not IsNothing(oCurPB.Image) Then
                oCurPB.Image.Dispose()
                oCurPB.Image = Nothing
            End If
            ' Hover image, replaced on leave or press.
            oCurPB.Image = My.Resources.btnBuy30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picBuy_MouseLeave(sender As Object, e As EventArgs) Handles picBuy.MouseLeave
        Try
            Dim oCurPB As PictureBox = DirectCast(sender, PictureBox)
            If Not IsNothing(oCurPB.Image) Then
                oCurPB.Image.Dispose()
                oCurPB.Image = Nothing
            End If
            oCurPB.Image = My.Resources.btnBuy30
        Catch ex As Exception
        End Try
    End Sub
End Class
