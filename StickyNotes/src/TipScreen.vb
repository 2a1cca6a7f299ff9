''' <summary>
''' Shows one usage tip per weekday, picked from the date in dtTipDate, which starts at the current
''' date on load and moves forward one day with each Next click. Dragging the lbDragBar label moves
''' the form: MouseDown records the cursor and form positions and sets bDrag, MouseMove shifts the
''' form by the cursor's travel while bDrag is set, and MouseUp clears it. The picture boxes act as
''' buttons by swapping images on enter, leave and press. Save and Close set DialogResult to OK or
''' Cancel, which closes the form when it was opened with ShowDialog.
''' </summary>
Public Class tipScreen
    ''' <summary>
    ''' Only DayOfWeek is read from this date, so repeated Next clicks cycle through all seven tips
    ''' and return to the first tip after seven clicks.
    ''' </summary>
    Private dtTipDate As Date
    ''' <summary>
    ''' True only between a MouseDown and the next MouseUp on the drag bar; MouseMove ignores
    ''' movement while it is False.
    ''' </summary>
    Private bDrag As Boolean = False
    ''' <summary>
    ''' Cursor position at drag start, held in screen coordinates because the label moves with the
    ''' form, so label-relative positions would not follow the cursor's real travel.
    ''' </summary>
    Private pntMStart As Point
    ''' <summary>
    ''' Form location at drag start; each MouseMove adds the cursor offset to this fixed base rather
    ''' than to the current location, so small offsets do not add up.
    ''' </summary>
    Private pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown is attached here, after InitializeComponent has created lbDragBar, while the
        ' other drag bar events use Handles clauses.
        AddHandler lbDragBar.MouseDown, AddressOf lbDragBar_MouseDown
    End Sub

    Private Sub lbDragBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        ' e.Location is relative to the label, so it is converted to screen coordinates to match
        ' what MouseMove computes.
        pntMStart = lbDragBar.PointToScreen(e.Location)
        pntFStart = Me.Location
        bDrag = True
    End Sub

    Private Sub lbDragBar_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseMove
        'Move the form
        Try
            ' Example: a drag starting at screen (300,200) with the form at (100,50), and the
            ' cursor now at (340,190), gives Left 100+40=140 and Top 50-10=40.
            If bDrag Then
                Dim pMove As Point = lbDragBar.PointToScreen(e.Location)
                Dim iXDif As Integer = pMove.X - pntMStart.X
                Me.Left = pntFStart.X + iXDif
                Dim iYDif As Integer = pMove.Y - pntMStart.Y
                Me.Top = pntFStart.Y + iYDif
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub lbDragBar_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lbDragBar.MouseUp
        Try
            ' Clearing the flag ends the drag, so later movement over the label no longer moves
            ' the form.
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    Private Sub picNext_Click(sender As Object, e As EventArgs) Handles picNext.Click
        Try
            Dim spic As PictureBox = sender
            ' The pointer is still over the button after a click, so the hover image replaces the
            ' pressed image.
            spic.Image = My.Resources.btnGoNext_MOver
            ' Advancing one day moves to the next weekday's tip. For example, Saturday becomes
            ' Sunday, which LoadTip handles through Case Else.
            dtTipDate = dtTipDate.AddDays(1)
            LoadTip()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_Click(sender As Object, e As EventArgs) Handles picSave.Click
        Try
            Dim spic As PictureBox = sender
            ' Returns from the pressed image to the hover image, as the pointer is still over the
            ' button.
            spic.Image = My.Resources.btnOK_CheckGreen30_MOver
            ' Setting DialogResult hands OK back to the caller of ShowDialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim spic As PictureBox = sender
            ' Pressed image shown while the button is held; Click or MouseLeave replaces it.
            spic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(sender As Object, e As EventArgs) Handles picSave.MouseEnter
        Try
            Dim spic As PictureBox = sender
            spic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(sender As Object, e As EventArgs) Handles picSave.MouseLeave
        Try
            Dim spic As PictureBox = sender
            ' Restores the normal image once the pointer leaves, including after a press that was
            ' released outside the button.
            spic.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picNext_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picNext.MouseDown
        Try
            Dim spic As PictureBox = sender
            ' Pressed image for Next; the Click handler switches it back to the hover image.
            spic.Image = My.Resources.btnGoNext_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picNext_MouseEnter(sender As Object, e As EventArgs) Handles picNext.MouseEnter
        Try
            Dim spic As PictureBox = sender
            spic.Image = My.Resources.btnGoNext_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picNext_MouseLeave(sender As Object, e As EventArgs) Handles picNext.MouseLeave
        Try
            Dim spic As PictureBox = sender
            ' Normal image for Next when the pointer leaves.
            spic.Image = My.Resources.btnGoNext
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tipScreen_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Seeding with Now makes the first tip shown match today's weekday.
            dtTipDate = Now
            LoadTip()
        Catch ex As Exception
            ' If the first tip cannot be loaded, the form closes instead of showing an empty
            ' screen.
            Me.Close()
        End Try
    End Sub
    Private Sub LoadTip()
        Try
            ' Monday through Saturday have their own cases, so Case Else is reached only on
            ' Sunday. Each case sets the image and text together so that they always describe the
            ' same feature.
            Select Case dtTipDate.DayOfWeek
                Case DayOfWeek.Monday
                    picTipImage.Image = My.Resources.tipPushPin
                    ' Two vbCrLf pairs put a blank line between the tip title and its body text.
                    lbTip.Text = "Push Pin Button" & vbCrLf & vbCrLf & "Use the Push Pin button to lock your note on top of other open windows. This option enables you to work with other application while still having your Sticky Note visible. To unpin your note click on the button again, the pin picture will turn grey and other windows will be able to cover your Sticky Note. Pin On Top along with Roll-Up features will enable you to keep your notes at your fingertips with minimum interference with other windows."
                Case DayOfWeek.Tuesday
                    picTipImage.Image = My.Resources.tipRollUp
                    lbTip.Text = "Roll-Up / Unroll Button" & vbCrLf & vbCrLf & "While keeping your notes on top of all other windows should enable you to keep all the important information at your fingertips, in some cases they might interfere with other windows. To minimize the intrusion, you can nearly hide a note by ""rolling it up"" into a narrow strip with a single mouse click on the Roll-Up button located on the note header. Click the button again to restore your note's window to its original size."
                Case DayOfWeek.Wednesday
                    picTipImage.Image = My.Resources.tipTools
                    lbTip.Text = "Tools / Options Button" & vbCrLf & vbCrLf & "Use this gear button located on a note title bar to access all tools and options. There are four sections that include tools for individual (current) note, tools that manage or apply to all your notes, your current note as well as global options and a section that manages your Sticky Notes registration and activation information. To see a brief description of each tool, make sure that Show Tips option is selected and roll your mouse over the menu items."
                Case DayOfWeek.Thursday
                    picTipImage.Image = My.Resources.tipASize
                    lbTip.Text = "Auto-Size & Word Wrap Options" & vbCrLf & vbCrLf & "To help you keep the size of an area that a note covers when pinned on top of other windows, we provided you with two tools. The tools are Auto-Size and Word Wrap, together they enable you to keep note sizes at their optimum and size them only as large as needed. Those two options are set to ON by default. If you manually resize a note or use Snap To feature it will turn the Auto-Size option OFF, you can reactivate both options by double-clicking a note title bar."
                Case DayOfWeek.Friday
                    picTipImage.Image = My.Resources.tipExit
                    lbTip.Text = "Close / Exit Button" & vbCrLf & vbCrLf & "Use the Close button to close either your current note or to close all your notes and exit Sticky Notes application. If you close your current note the note will no longer be visible but you can still activate it by using Tools Menu's ""Select Note (Go To)"" command. If your current note is the last open note, closing it will effectively close the Sticky Notes application."
                Case DayOfWeek.Saturday
                    picTipImage.Image = My.Resources.tipNLimit
                    lbTip.Text = "Notes Limit" & vbCrLf & vbCrLf & "While you are creating new notes please keep in mind that for practical reasons we limited a number of active notes that you can have at any given time. The total number of notes is limited to 50 but we strongly advice to keep the number below 20. To limit the number of notes please delete old notes  either by selecting ""Delete Note"" from the Tools Menu or by clearing a note text."
                Case Else
                    picTipImage.Image = My.Resources.tipSnapTo
                    lbTip.Text = "Snap To Edge Feature" & vbCrLf & vbCrLf & "When you work with notes you have two options that will help you to keep the note size to a minimum. But in some cases you might need a bigger work surface. For those occasions we provided you with a ""Snap To Edge"" feature. While dragging a note title bar or sizing your form (drag right bottom corner), when your mouse pointer changes to Snap To cursor (near screen borders), just release the mouse button to stretch the note to the Snap To area."
            End Select
        Catch ex As Exception
            ' A failure while loading a resource closes the whole form, including when reached
            ' from a Next click.
            Me.Close()
        End Try
    End Sub

    Private Sub picClose_Click(sender As Object, e As EventArgs) Handles picClose.Click
        Try
            Dim spic As PictureBox = sender
            ' Hover image restored after the press, as with the other buttons.
            spic.Image = My.Resources.btnCancel_XRed30_MOver
            ' Cancel goes back to the caller, which can treat it differently from the OK result
            ' set by picSave.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown
        Try
            Dim spic As PictureBox = sender
            ' Pressed image for Close while the mouse button is held.
            spic.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseEnter(sender As Object, e As EventArgs) Handles picClose.MouseEnter
        Try
            Dim spic As PictureBox = sender
            spic.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picClose_MouseLeave(sender As Object, e As EventArgs) Handles picClose.MouseLeave
        Try
            Dim spic As PictureBox = sender
            ' Normal Close image restored when the pointer leaves.
            spic.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub

End Class
