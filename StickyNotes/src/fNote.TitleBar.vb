' Handles the note's title bar: dragging moves the form, double-clicking restores the note's
' default layout, and releasing near a screen edge snaps it into place. MouseDown records the
' pointer and form start positions and sets bDrag. MouseMove moves the form by the pointer's
' offset and shows a snap cursor. MouseUp applies the snap, clears bDrag and calls SyncGUI and
' SynchTextBox. The edge zones are built the same way in MouseMove and MouseUp, so the cursor
' shown while dragging matches the snap that is applied.
Option Strict On
Option Explicit On
Option Infer Off
Imports System.Threading

Partial Public Class fNote
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates an empty sNote the first time it is read, so callers never get Nothing.
    ''' </summary>
    Friend Property Note() As sNote
        Get
            If IsNothing(oNote) Then oNote = New sNote
            Return oNote
        End Get
        Set(ByVal value As sNote)
            oNote = value
        End Set
    End Property

    ''' <summary>
    ''' Unrolls the note, turns AutoSize and WordWrap back on and redraws it through SyncGUI; bDrag
    ''' is cleared because the clicks of a double-click also started a drag.
    ''' </summary>
    Private Sub lbHead_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbHead.DoubleClick
        Try
            Note.RolledUp = False
            Note.AutoSize = True
            Note.WordWrap = True
            SyncGUI()
            bDrag = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Starts a title-bar drag: the pointer's start in screen coordinates and the form's location.
    ''' </summary>
    Private Sub lbHead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseDown
        ' Only the left button starts a drag; any other button leaves bDrag unchanged.
        If e.Button <> MouseButtons.Left Then Return
        pntMStart = lbHead.PointToScreen(e.Location)
        pntFStart = Me.Location
        bDrag = True
    End Sub

    Private Sub lbHead_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseMove
        Try
            If bDrag Then 'Basically if user has clicked mouse down on the control... don't over think it.
                Dim sBound As Rectangle, rBound As Rectangle, lBound As Rectangle, bBound As Rectangle, tBound As Rectangle
                Dim p As Point, ofX As Integer, thresh As Integer, ofY As Integer

                ' Uses the working area of the screen under the pointer, so snapping works on any
                ' monitor and does not cover the taskbar.
                sBound = System.Windows.Forms.Screen.FromPoint(MousePosition).WorkingArea

                thresh = 20

                ' The side strips are shortened by thresh at both ends, so the corners fall into
                ' the top or bottom strip.
                lBound = New Rectangle(sBound.X, sBound.Y + thresh, thresh, sBound.Height - thresh * 2)
                rBound = New Rectangle(sBound.X + sBound.Width - thresh, sBound.Y + thresh, thresh, sBound.Height - thresh * 2)
                tBound = New Rectangle(sBound.X, sBound.Y, sBound.Width, thresh)
                bBound = New Rectangle(sBound.X, sBound.Y + sBound.Height - thresh, sBound.Width, thresh)

                p = lbHead.PointToScreen(e.Location) 'convert to screen values for comparison... easy and saves a lot of math.

                ' Zones are tested in the order right, left, bottom, top. Each zone accepts up to
                ' 10 pixels past the screen edge.
                If p.X > rBound.X AndAlso p.X < rBound.X + thresh + 10 AndAlso p.Y > rBound.Y AndAlso p.Y < rBound.Y + rBound.Height Then
                    lbHead.Cursor = New Cursor(My.Resources.curSnapRight.Handle)
                ElseIf p.X > lBound.X - 10 AndAlso p.X < lBound.X + thresh AndAlso p.Y > lBound.Y AndAlso p.Y < lBound.Y + lBound.Height Then
                    lbHead.Cursor = New Cursor(My.Resources.curSnapLeft.Handle)
                ElseIf p.X > bBound.X AndAlso p.X < bBound.X + bBound.Width AndAlso p.Y > bBound.Y AndAlso p.Y < bBound.Y + bBound.Height + 10 Then
                    lbHead.Cursor = New Cursor(My.Resources.curSnapBottom.Handle)
                ElseIf p.X > tBound.X AndAlso p.X < tBound.X + tBound.Width AndAlso p.Y > tBound.Y - 10 AndAlso p.Y < tBound.Y + tBound.Height Then
                    lbHead.Cursor = New Cursor(My.Resources.curSnapTop.Handle)
                Else
                    lbHead.Cursor = Cursors.SizeAll
                End If

                ' The form moves by the pointer's offset from its start point; for example, a
                ' pointer that started at X 100 with the form at 50 and is now at 130 gives Left =
                ' 80.
                ofX = p.X - pntMStart.X
                Me.Left = pntFStart.X + ofX

                ofY = p.Y - pntMStart.Y
                Me.Top = pntFStart.Y + ofY
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbHead_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseUp
        Try
            If bDrag = True Then
                Dim sBound As Rectangle, rBound As Rectangle, lBound As Rectangle, bBound As Rectangle, tBound As Rectangle
                Dim p As Point, thresh As Integer

                ' These zones must stay identical to the ones in MouseMove, or the snap cursor
                ' will not match the snap that happens.
                sBound = System.Windows.Forms.Screen.FromPoint(MousePosition).WorkingArea

                thresh = 20

                lBound = New Rectangle(sBound.X, sBound.Y + thresh, thresh, sBound.Height - thresh * 2)
                rBound = New Rectangle(sBound.X + sBound.Width - thresh, sBound.Y + thresh, thresh, sBound.Height - thresh * 2)
                tBound = New Rectangle(sBound.X, sBound.Y, sBound.Width, thresh)
                bBound = New Rectangle(sBound.X, sBound.Y + sBound.Height - thresh, sBound.Width, thresh)

                p = lbHead.PointToScreen(e.Location) 'convert to screen values for comparison... easy and saves a lot of math.

                ' With a working area of 0,0,1920,1040, releasing at (1910,500) moves the form to
                ' (960,0) with a size of 960x1040.
                If p.X > rBound.X AndAlso p.X < rBound.X + thresh + 10 AndAlso p.Y > rBound.Y AndAlso p.Y < rBound.Y + rBound.Height Then
                    Location = New Point(sBound.X + sBound.Width \ 2, sBound.Y)
                    Note.Size = New Size(sBound.Width \ 2, sBound.Height)
                    Note.RolledUp = False
                    Note.AutoSize = False
                ElseIf p.X > lBound.X - 10 AndAlso p.X < lBound.X + thresh AndAlso p.Y > lBound.Y AndAlso p.Y < lBound.Y + lBound.Height Then
                    ' A left snap uses the same half-width size, placed at the working area's
                    ' origin.
                    Location = sBound.Location
                    Note.Size = New Size(sBound.Width \ 2, sBound.Height)
                    Note.RolledUp = False
                    Note.AutoSize = False
                ElseIf p.X > bBound.X AndAlso p.X < bBound.X + bBound.Width AndAlso p.Y > bBound.Y AndAlso p.Y < bBound.Y + bBound.Height + 10 Then
                    ' A bottom or top snap keeps the current Left and width and stretches the note
                    ' to the full working-area height.
                    Location = New Point(Me.Left, sBound.Y)
                    Note.Size = New Size(Note.Size.Width, sBound.Height)
                    Note.RolledUp = False
                    Note.AutoSize = False
                ElseIf p.X > tBound.X AndAlso p.X < tBound.X + tBound.Width AndAlso p.Y > tBound.Y - 10 AndAlso p.Y < tBound.Y + tBound.Height Then
                    Location = New Point(Me.Left, sBound.Y)
                    Note.Size = New Size(Note.Size.Width, sBound.Height)
                    Note.RolledUp = False
                    Note.AutoSize = False
                End If

                bDrag = False
            End If

            ' The cursor is reset and the view resynced even when no drag was active.
            lbHead.Cursor = Cursors.SizeAll
            SyncGUI()
            SynchTextBox()
        Catch ex As Exception
            ' On any failure, the drag flag is cleared so the form stops following the pointer.
            bDrag = False
            Me.Opacity = 1
        End Try
    End Sub

End Class
