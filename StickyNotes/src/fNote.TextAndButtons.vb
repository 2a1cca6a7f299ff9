' Runs the note window's own controls and text box: dragging the size grip to resize the window or
' snap it to the right half or full height of the screen, swapping the hover and press images of
' the pin, close and tools buttons and opening their menus, and keeping the shared Note object in
' step with the rich text box. Text edits flow from txNote_TextChanged into Note.Content, then
' SetHeader derives the title bar text from the first line and SynchTextBox refits the window
' through MeasureText when Note.AutoSize is on. The key and text handlers share the bSuspendSynch
' flag so that text the code rewrites itself does not re-enter that sync path. bSizeDrag,
' pntSizeMStart and szFStartSize carry a resize from mouse down through mouse moves to mouse up.
Imports System.Drawing.Drawing2D

Partial Public Class fNote
    Inherits System.Windows.Forms.Form

#Region "   Declarations "

    ''' <summary>
    ''' Raw user32 import; the code calls it only through the SendMessage wrapper below, so
    ''' platforms without user32 do not fail on each call.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessage")>
    Private Shared Function SendMessageW(ByVal hWnd As IntPtr, ByVal iMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As IntPtr
    End Function

    ''' <summary>Sends a window message where user32 exists; elsewhere (Mono) it does nothing.</summary>
    Private Shared Sub SendMessage(ByVal hWnd As IntPtr, ByVal iMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer)
        ' DllNotFoundException and EntryPointNotFoundException both derive from TypeLoadException,
        ' so a missing library or entry point is swallowed here, while any other exception still
        ' reaches the caller.
        Try
            SendMessageW(hWnd, iMsg, wParam, lParam)
        Catch ex As TypeLoadException
        End Try
    End Sub

#End Region

#Region "   Mouse Events on Top Bar "

    ''' <summary>
    ''' Only a left press starts a resize. It records the screen-space mouse position and the form
    ''' size so each move can size the form from the start point rather than by adding up small
    ''' steps.
    ''' </summary>
    Private Sub picSize_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSize.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        pntSizeMStart = MousePosition
        szFStartSize = Me.Size
        bSizeDrag = True
    End Sub

    Private Sub picSize_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSize.MouseMove

        Try

            If bSizeDrag Then

                ' Turning AutoSize off as soon as the user drags keeps SynchTextBox from refitting
                ' the window to the text and undoing the manual size.
                Note.AutoSize = False

                Dim MouseLoc As Point = MousePosition

                Dim screenArea As Rectangle = Screen.FromPoint(MousePosition).WorkingArea
                Dim snapWidth As Integer = 20
                ' Snap zones are strips snapWidth wide along the right and bottom of the working
                ' area under the mouse, and the right strip leaves snapWidth free at top and
                ' bottom. The tests below accept up to 10 px past the edge. On a 0,0,1920x1040
                ' area the right zone is X 1901 to 1929 with Y 21 to 1019, and the bottom zone is
                ' Y 1021 to 1049.
                Dim rightSnap As Rectangle = New Rectangle(screenArea.X + screenArea.Width - snapWidth, screenArea.Y + snapWidth, snapWidth, screenArea.Height - snapWidth * 2)
                Dim bottomSnap As Rectangle = New Rectangle(screenArea.X, screenArea.Y + screenArea.Height - snapWidth, screenArea.Width, snapWidth)

                If (MouseLoc.X > rightSnap.X) AndAlso (MouseLoc.X < (rightSnap.X + snapWidth + 10)) AndAlso (MouseLoc.Y > rightSnap.Y) AndAlso (MouseLoc.Y < rightSnap.Y + rightSnap.Height) Then

                    ' While dragging, a zone only changes the cursor; the actual snap happens on
                    ' mouse up, which repeats the same zone tests.
                    picSize.Cursor = New Cursor(My.Resources.curSnapRight.Handle)

                ElseIf (MouseLoc.X > bottomSnap.X) AndAlso (MouseLoc.X < (bottomSnap.X + bottomSnap.Width)) AndAlso (MouseLoc.Y > bottomSnap.Y) AndAlso (MouseLoc.Y < bottomSnap.Y + bottomSnap.Height + 10) Then

                    picSize.Cursor = New Cursor(My.Resources.curSnapBottom.Handle)

                Else

                    picSize.Cursor = Cursors.SizeNWSE

                End If

                ' The new size is the start size plus the total mouse travel. Starting at 300x200
                ' and moving 50 right and 30 down gives 350x230, and the form's MinimumSize still
                ' applies.
                Dim deltaX As Integer = MouseLoc.X - pntSizeMStart.X
                Dim deltaY As Integer = MouseLoc.Y - pntSizeMStart.Y
                Me.Size = New Size(szFStartSize.Width + deltaX, szFStartSize.Height + deltaY)

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picSize_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSize.MouseUp

        Try
            If e.Button = Windows.Forms.MouseButtons.Left AndAlso bSizeDrag Then

                Dim MouseLoc As Point = MousePosition

                ' This zone geometry has to stay identical to the copy in picSize_MouseMove, or
                ' the cursor shown while dragging would not match where the window snaps.
                Dim screenArea As Rectangle = Screen.FromPoint(MousePosition).WorkingArea
                Dim snapWidth As Integer = 20
                Dim rightSnap As Rectangle = New Rectangle(screenArea.X + screenArea.Width - snapWidth, screenArea.Y + snapWidth, snapWidth, screenArea.Height - snapWidth * 2)
                Dim bottomSnap As Rectangle = New Rectangle(screenArea.X, screenArea.Y + screenArea.Height - snapWidth, screenArea.Width, snapWidth)

                If (MouseLoc.X > rightSnap.X) AndAlso (MouseLoc.X < (rightSnap.X + snapWidth + 10)) AndAlso (MouseLoc.Y > rightSnap.Y) AndAlso (MouseLoc.Y < rightSnap.Y + rightSnap.Height) Then

                    ' A right snap fills the right half of the working area. On a 1920x1040 area
                    ' at 0,0 the window moves to 960,0 and becomes 960x1040, and integer division
                    ' drops any odd pixel.
                    Me.Location = New Point(screenArea.X + screenArea.Width \ 2, screenArea.Y)
                    Me.Width = screenArea.Width \ 2
                    Me.Height = screenArea.Height
                    picSize.Cursor = Cursors.SizeNWSE

                ElseIf (MouseLoc.X > bottomSnap.X) AndAlso (MouseLoc.X < (bottomSnap.X + bottomSnap.Width)) AndAlso (MouseLoc.Y > bottomSnap.Y) AndAlso (MouseLoc.Y < bottomSnap.Y + bottomSnap.Height + 10) Then

                    ' A bottom snap keeps the current left edge and width and stretches the window
                    ' to the full working-area height.
                    Me.Location = New Point(Me.Left, screenArea.Y)
                    Me.Height = screenArea.Height
                    picSize.Cursor = Cursors.SizeNWSE

                Else

                    picSize.Cursor = Cursors.SizeNWSE

                End If

                ' With AutoSize now off, SynchTextBox does not refit the window to the text; it
                ' stores the dragged or snapped size in Note.Size.
                SynchTextBox()
                bSizeDrag = False

            End If

        Catch ex As Exception

            ' A failure partway through still ends the drag, so later mouse moves do not keep
            ' resizing the window.
            bSizeDrag = False

        End Try


    End Sub

    ''' <summary>
    ''' A click restores the normal close image. For the left button it opens the close menu below
    ''' the button with the right edges aligned, so a 30 px button and a 120 px menu give X = -90
    ''' and Y = button height + 1. Unlike most handlers here, errors are shown to the user.
    ''' </summary>
    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseClick

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                ' Each My.Resources image property builds a new Bitmap, so the old image is
                ' disposed before it is replaced. This keeps GDI handles from piling up on every
                ' click and hover, and the same pattern repeats in the button handlers below.
                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnCancel_XRed30


            If e.Button = Windows.Forms.MouseButtons.Left Then

                mnuContextClose.Show(CType(sender, Control), New Point(myPB.Width - mnuContextClose.Width, myPB.Height + 1))
            End If


        Catch ex As Exception

            MsgBox(ex.Message)

        End Try

    End Sub

#End Region

#Region "   Position Text Pivot on Form Resize "

    ''' <summary>
    ''' Splits text at each space into entries keyed 0, 1, 2 in order, each keeping its trailing
    ''' space, so "to be " gives {0:"to ", 1:"be "}. Text with no space, including an empty string,
    ''' becomes a single entry at key 0. A Nothing source fails on IndexOf, lands in the catch and
    ''' yields an empty dictionary.
    ''' </summary>
    Private Function GetWords(ByVal sSource As String) As SortedDictionary(Of Integer, String)

        Try

            Dim wordDictionary As New SortedDictionary(Of Integer, String)

            If sSource.IndexOf(" "c) >= 0 Then

                Do While sSource.IndexOf(" "c) > -1

                    wordDictionary.Add(wordDictionary.Count, sSource.Substring(0, sSource.IndexOf(" "c) + 1))
                    If sSource.Length > 0 Then
                        sSource = sSource.Substring(sSource.IndexOf(" "c) + 1)
                    End If
                Loop

            Else

                wordDictionary.Add(wordDictionary.Count, sSource)

            End If

            Return wordDictionary

        Catch ex As Exception

            Return New SortedDictionary(Of Integer, String)


        End Try

    End Function

#End Region

#Region "   Text Box Events and Functions "

    ''' <summary>
    ''' Derives the title bar text from the first non-blank line of the note and stores it in
    ''' Note.BarTitle. For "  \r\nShopping\r\nmilk" the trims strip the leading whitespace, line
    ''' ends become LF, and the header is "Shopping". Headers are capped at 1500 characters.
    ''' </summary>
    Private Sub SetHeader()

        Try

            Dim sHeader As String

            ''- clean up leading and trailing carriage returns, which in some cases show up in RichTextBox Text property

            sHeader = txNoteRT.Text.Trim.Trim(ControlChars.Cr)

            ' Normalising CRLF to LF first lets one LF search find the end of the first line,
            ' whichever line ending the text box produced.
            sHeader = sHeader.Replace(vbCrLf, Microsoft.VisualBasic.vbLf)
            sHeader = sHeader.Replace(vbNewLine, Microsoft.VisualBasic.vbLf)
            ''-

            If sHeader.IndexOf(ControlChars.Lf) > -1 Then
                sHeader = sHeader.Substring(0, sHeader.IndexOf(ControlChars.Lf))
            End If

            If sHeader.Length > 1500 Then sHeader = sHeader.Substring(0, 1500)

            Note.BarTitle = sHeader

            If Note.BarTitle.Length > 0 Then

                ' The label is restyled only when its text differs, so typing below the first line
                ' does not recreate the font on every keystroke.
                If lbHead.Text <> Note.BarTitle Then

                    lbHead.Text = sHeader

                    ' Regular dark text undoes the italic silver placeholder style that the empty
                    ' branch below sets.
                    lbHead.Font = New Font(lbHead.Font.Name, lbHead.Font.Size, System.Drawing.FontStyle.Regular)
                    lbHead.ForeColor = System.Drawing.Color.DarkSlateGray

                    Me.Text = Note.FormTitle

                End If

            Else

                ' An empty header shows an italic silver placeholder and a fixed window caption in
                ' place of Note.FormTitle.
                lbHead.Font = New Font(lbHead.Font.Name, lbHead.Font.Size, System.Drawing.FontStyle.Italic)
                lbHead.ForeColor = System.Drawing.Color.Silver
                lbHead.Text = "[ BLANK ]"
                Me.Text = "Sticky Notes by Custom BrideLor Inc."

            End If

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' Get the size needed to fit txtNote and Close and Command bars
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SynchTextBox()

        Try

            ' The working area of the screen holding the form is refreshed on each call, so the
            ' edge clamping below follows a note that was moved to another monitor.
            Note.ScreenArea = Screen.FromControl(Me).WorkingArea

            ' A rolled-up note skips fitting entirely, and only Note.Size is updated at the end.
            If Not Note.RolledUp Then

                Dim maxSize As Size = Note.MaxSize
                Dim textSize As Size = MeasureText()

                If Note.AutoSize Then

                    ' An empty text box collapses the window to MinimumSize instead of measuring
                    ' the text.
                    If txNoteRT.Text.Length > 0 Then

                        Dim szNew As Size
                        ' The padding is 34 px of width and 80 px of height around the measured
                        ' text. Text measuring 200x100 gives a 234x180 window, and each side is
                        ' capped at Note.MaxSize and kept at least at the form's MinimumSize.
                        szNew.Width = Math.Max(textSize.Width + 34, Me.MinimumSize.Width)
                        szNew.Height = Math.Max(textSize.Height + 80, Me.MinimumSize.Height)


                        ' Each dimension is capped at Note.MaxSize on its own, so long lines widen
                        ' the note only up to that limit while the height can still grow.
                        If szNew.Width <= maxSize.Width Then

                            Me.Width = szNew.Width

                        Else

                            Me.Width = maxSize.Width

                        End If

                        If szNew.Height <= maxSize.Height Then

                            Me.Height = szNew.Height

                        Else

                            Me.Height = maxSize.Height

                        End If

                        Note.Size = Me.Size

                        ' After growing, the window is pushed back so its right and bottom edges
                        ' stay inside the working area. With the area at X 0 and width 1920, a 234
                        ' px note at Left 1800 would end at 2034, so it moves to Left 1686.
                        If Me.Left + Me.Width > Note.ScreenArea.X + Note.ScreenArea.Width Then
                            Me.Left = (Note.ScreenArea.X + Note.ScreenArea.Width) - Me.Width
                        End If

                        If Me.Top + Me.Height > Note.ScreenArea.Y + Note.ScreenArea.Height Then
                            Me.Top = (Note.ScreenArea.Y + Note.ScreenArea.Height) - Me.Height
                        End If

                    Else

                        Me.Size = Me.MinimumSize

                    End If

                Else

                    Dim szNew As Size = New Size(textSize.Width + 34, textSize.Height + 80)

                End If

            End If

            ' When the form is exactly 26 px tall, only the width is recorded and Note.Size keeps
            ' its earlier height.
            If Me.Height <> 26 Then

                Note.Size = Me.Size

            Else

                Note.Size = New Size(Me.Width, Note.Size.Height)

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Calculate size of text using the text box's current font and the frmNote
    ''' dimension constraints as set in the defaults file.
    ''' </summary>
    ''' <returns>Width adjusted based on defaults</returns>
    ''' <remarks>
    ''' Measuring the text in the text box, using it's WordWrap feature, was causing problems. 
    ''' If I measured a small length of text, and then added more and measured again, sometimes 
    ''' the calculated height was less! I'm thinking the change of meaning for the width arg 
    ''' causes a "while WordWrap=true, measure this text given this width" to change to
    ''' a future measure of "this text given this width, if the possibility of wordwrap is introduced
    ''' calculate the word wrap to fit inside this width and then measure.
    ''' </remarks>
    Private Function MeasureText() As Size

        Try

            Dim szResult As SizeF

            ' The Graphics is created from the text box so the measurement uses its drawing
            ' surface. It is disposed once measuring is done.
            Dim grMain As Graphics = txNoteRT.CreateGraphics

            If Note.AutoSize Then

                szResult = grMain.MeasureString(txNoteRT.Text, txNoteRT.Font)

            Else

                If Note.WordWrap Then

                    szResult = grMain.MeasureString(txNoteRT.Text, txNoteRT.Font)

                Else

                    szResult = grMain.MeasureString(txNoteRT.Text, txNoteRT.Font, txNoteRT.Width)

                End If

            End If

            ' The size returned is this measurement of the whole text with no width limit, so
            ' lines break only at explicit newlines and the longest line sets the width.
            szResult = grMain.MeasureString(txNoteRT.Text, txNoteRT.Font)
            grMain.Dispose()

            ' Both sides are converted to whole pixels with VB rounding, so 200.6 x 99.4 becomes
            ' 201 x 99. On an exception the function falls through and returns an empty Size,
            ' which SynchTextBox turns into its padding clamped to MinimumSize.
            Return New Size(CType(szResult.Width, Integer), szResult.Height)

        Catch ex As Exception

        End Try

    End Function

    Private Sub mnuCCloseCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCCloseCurrent.Click


        Try

            'first, store the current location of the window
            Note.Location = New Point(Me.Left, Me.Top)

            ' The location is stored first so the Note already holds the window position when
            ' CloseGUI is invoked with this note's key.
            CloseGUI.Invoke(iKey)


        Catch ex As Exception

        End Try

    End Sub

    Private Sub txNote_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txNoteRT.KeyPress

        ''
        '' When comingfrom .DLL
        ''   ctl = 1 
        ''   sf bullet = 2 
        ''   sf rt arrow = 5 
        ''   sf registered = 18 
        ''   sf trademark = 20 
        ''   sf euro = 19 
        ''

        Try

            ' The selection bounds are captured before any rewrite. iEnd is one past the
            ' selection, so the replacements below drop the selected text.
            Dim iStart As Integer = txNoteRT.SelectionStart
            Dim iEnd As Integer = iStart + txNoteRT.SelectionLength


            ' Char 1 selects all text. Marking it handled stops the box from processing the key
            ' any further.
            If e.KeyChar = Convert.ToChar(1) Then
                CType(sender, TextBoxBase).SelectAll()
                e.Handled = True
            ElseIf e.KeyChar = Convert.ToChar(2) Then
                ' Each mapped control character replaces the selection with one character and
                ' leaves the caret right after it. For "abcd" with start 1 and length 2, the text
                ' becomes "a", the new character, then "d", with the caret at 2. Assigning Text
                ' fires TextChanged, which records the edit in Note.Content.
                txNoteRT.Text = txNoteRT.Text.Substring(0, iStart) & Chr(149) & txNoteRT.Text.Substring(iEnd)
                txNoteRT.SelectionStart = iStart + 1
                txNoteRT.SelectionLength = 0
            ElseIf e.KeyChar = Convert.ToChar(5) Then
                txNoteRT.Text = txNoteRT.Text.Substring(0, iStart) & Chr(133) & txNoteRT.Text.Substring(iEnd)
                txNoteRT.SelectionStart = iStart + 1
                txNoteRT.SelectionLength = 0
            ElseIf e.KeyChar = Convert.ToChar(18) Then
                txNoteRT.Text = txNoteRT.Text.Substring(0, iStart) & Chr(174) & txNoteRT.Text.Substring(iEnd)
                txNoteRT.SelectionStart = iStart + 1
                txNoteRT.SelectionLength = 0
            ElseIf e.KeyChar = Convert.ToChar(20) Then
                txNoteRT.Text = txNoteRT.Text.Substring(0, iStart) & Chr(153) & txNoteRT.Text.Substring(iEnd)
                txNoteRT.SelectionStart = iStart + 1
                txNoteRT.SelectionLength = 0
            ElseIf e.KeyChar = Convert.ToChar(19) Then
                txNoteRT.Text = txNoteRT.Text.Substring(0, iStart) & Chr(128) & txNoteRT.Text.Substring(iEnd)
                txNoteRT.SelectionStart = iStart + 1
                txNoteRT.SelectionLength = 0

            ElseIf Asc(e.KeyChar) = System.Windows.Forms.Keys.Tab Then

                Dim iCaretPos As Integer 'This is the RTB.SelStart after adding the tab whitespaces - to adjust it for scroll purposes at END of function
                Dim iCaretLastRowPos As Integer 'This is RTB.GetCharIndexFromPos(CaretBottomRight) BEFORE tab - this is what RTB scroll position is anchored around - if this changes after adding tabs - then tabbed position is off screen, shifted farther below visible area

                ' The box's bottom-right corner gives the index of the last visible character,
                ' which is used to tell whether the rewrite moved the view.
                Dim CaretBottomRight = New Point(txNoteRT.Width, txNoteRT.Height)
                iCaretLastRowPos = txNoteRT.GetCharIndexFromPosition(CaretBottomRight)

                ' Suspending synch keeps txNote_TextChanged from acting on the full-text
                ' reassignment below. The new spaces reach Note.Content at the next text change
                ' that runs with synch enabled, where the content comparison sees the difference.
                bSuspendSynch = True

                ' This message is sent with wParam 0 before the rewrite and with -1 after it and
                ' in the catch, so every 0 is always paired with a -1.
                SendMessage(txNoteRT.Handle, &HB, 0, 0)

                ' Four spaces are inserted at the caret without removing any selected text, and
                ' the caret moves past them.
                txNoteRT.Text = txNoteRT.Text.Insert(iStart, "    ")
                iStart += 4
                txNoteRT.SelectionStart = iStart
                txNoteRT.SelectionLength = 0

                ' A smaller last-visible index means the reassignment moved the view. The caret
                ' visits the old anchor index before its new position so the view is brought back
                ' around that anchor.
                If iCaretLastRowPos > txNoteRT.GetCharIndexFromPosition(CaretBottomRight) Then

                    txNoteRT.SelectionStart = iCaretLastRowPos

                    txNoteRT.SelectionStart = iStart

                End If

                ' Marking the key handled stops the box from also inserting its own tab character.
                e.Handled = True

                SendMessage(txNoteRT.Handle, &HB, -1, 0)

                txNoteRT.Invalidate()
                bSuspendSynch = False

            End If

        Catch ex As Exception

            ' Clearing the flag here keeps a failed tab insert from blocking all later text
            ' syncing.
            bSuspendSynch = False

            SendMessage(txNoteRT.Handle, &HB, -1, 0)


        End Try


    End Sub

    Private Sub txNoteRT_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txNoteRT.MouseClick

        Try

            Dim char_index As Integer = txNoteRT.GetCharIndexFromPosition(e.Location)

            'ensure the cursor snaps to nearest character
            If txNoteRT.SelectionStart <> char_index Then

                'changed from nearest to just next increment.  Why would I want to do this?
                If char_index > 0 Then char_index += 1

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Keep note content in sync with text box, handle URLs
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Within this code, the updating of the note's content from the text box is done 
    ''' in two places. The second place is in the url code section near the end. This way
    ''' the note making changes with autoformatting requested by the URL test will show
    ''' up on the note. Think of urls as text formatting tasks that happen at text change.
    ''' </remarks>
    Private Sub txNote_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txNoteRT.TextChanged

        Try

            ' The code's own rewrites set bSuspendSynch, here and in the tab handler, so their
            ' TextChanged events skip the whole sync.
            If Not bSuspendSynch Then

                'check for font change
                If txNoteRT.Rtf.ToLower.IndexOf("{\f1\") > -1 Then


                    ' A \f1 entry in the RTF font table means a second font is present. The text
                    ' is then rebuilt as plain text in the box's font, with the selection saved
                    ' before and restored after, and synch is suspended so the rebuild does not
                    ' re-enter this handler.
                    Dim iSelStart As Long = txNoteRT.SelectionStart
                    Dim iSelLength As Long = txNoteRT.SelectionLength

                    bSuspendSynch = True
                    Note.Content = txNoteRT.Text
                    txNoteRT.Clear()
                    txNoteRT.Text = Note.Content
                    txNoteRT.SelectionStart = iSelStart
                    txNoteRT.SelectionLength = iSelLength
                    bSuspendSynch = False

                End If

                If Note.Content <> txNoteRT.Text Then

                    ' The previous content goes to sUndoText before the Note takes the new text,
                    ' so sUndoText holds the text as of the last synced change.
                    sUndoText = Note.Content
                    Note.Content = txNoteRT.Text

                    ' Below 500 px of width, the creation date drops its time so the status line
                    ' fits.
                    If Me.Width < 500 Then
                        lbStatus.Text = "Created: " + Note.CreationDate.ToShortDateString + "    Updated: " + Note.UpdatedDate.ToString("g")
                    Else
                        lbStatus.Text = "Created: " + Note.CreationDate.ToString("g") + "    Updated: " + Note.UpdatedDate.ToString("g")
                    End If

                    'The idea is to place the caret in front of the first new, 
                    'otherwise wordwrap may shift its position automatically
                    If txNoteRT.SelectionLength = 0 Then Note.CursorPosition = txNoteRT.SelectionStart

                End If

                'Set Header
                SetHeader()
                ' The header is set first and then the size, because SynchTextBox refits the
                ' window to the new text when AutoSize is on.
                SynchTextBox()

                '**show caret if previously scrolled out of view

                Dim CaretBottomRight = New Point(txNoteRT.Width, txNoteRT.Height)
                ' If the caret lies past the last visible character but not at the very end of the
                ' text, it is scrolled into view.
                Dim iCaretLastRowPos As Integer = txNoteRT.GetCharIndexFromPosition(CaretBottomRight)
                If txNoteRT.SelectionStart > iCaretLastRowPos AndAlso _
                  txNoteRT.SelectionStart < txNoteRT.Text.Length Then
                    txNoteRT.ScrollToCaret()
                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "   Tooltext Code for Pin and Close "

    Private Sub picPin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPin.Click
        Try
            ' The pin only flips Note.TopMost, and SyncGUI is called afterwards to apply it to the
            ' form.
            Note.TopMost = Not Note.TopMost
            SyncGUI()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picPin_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPin.MouseDown

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnPin30_MClick

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picPin_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPin.MouseEnter
        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnPin30_MOver

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picPin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPin.MouseLeave
        Try

            ' Unlike the close and tools buttons, the pin's leave handler sets no image itself and
            ' calls SyncGUI instead.
            SyncGUI()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            ' The close button shows its pressed image on mouse down; the click handler then swaps
            ' back to the normal image before opening the menu.
            myPB.Image = My.Resources.btnCancel_XRed30_MClick

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnCancel_XRed30_MOver

        Catch ex As Exception

        End Try

    End Sub


    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave
        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            ' Leaving restores the same normal image that picClose_Click sets.
            myPB.Image = My.Resources.btnCancel_XRed30


        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "   Tools Button "

    ''' <summary>
    ''' Same pattern as the close button: restore the normal gear image, then for the left button
    ''' open mnuContextTools right-aligned under the button.
    ''' </summary>
    Private Sub picTools_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTools.MouseClick

        Dim myMenu As ContextMenuStrip
        Dim myPB As PictureBox

        Try

            myPB = CType(sender, PictureBox)
            myMenu = Me.mnuContextTools

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnGear26

            If e.Button = Windows.Forms.MouseButtons.Left Then

                myMenu.Show(CType(sender, Control), New Point(myPB.Width - myMenu.Width, myPB.Height + 1))

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picTools_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTools.MouseDown

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnGear26_MClick


        Catch ex As Exception

        End Try

    End Sub

    Private Sub picTools_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTools.MouseEnter

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnGear26_MOver

        Catch ex As Exception

        End Try

    End Sub

    Private Sub picTools_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTools.MouseLeave

        Try

            Dim myPB As PictureBox = CType(sender, PictureBox)

            If Not IsNothing(myPB.Image) Then

                myPB.Image.Dispose()
                myPB.Image = Nothing

            End If

            myPB.Image = My.Resources.btnGear26

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    '''show dialog to allow change of font, font size, background color of note
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuColorFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCColorFont.Click, mnuCBoxColorFont.Click

        Dim dlgCF As dlgFontColor

        Try

            ' Handles both menu entries. The dialog gets a fresh copy of the current font and the
            ' name of the background colour. On OK, the Note takes a copy of the chosen font and a
            ' background colour picked from a fixed list.
            dlgCF = New dlgFontColor
            dlgCF.sSelectedColor = Note.BackColor.Name
            dlgCF.fntNoteFont = New Font(txNoteRT.Font.Name, txNoteRT.Font.Size, txNoteRT.Font.Style)

            If dlgCF.ShowDialog = Windows.Forms.DialogResult.OK Then

                Note.Font = New Font(dlgCF.fntNoteFont.Name, dlgCF.fntNoteFont.Size, dlgCF.fntNoteFont.Style)

                ' Colours are matched by Color.Name, which for colours built with FromArgb is the
                ' ARGB value in hex. Only these eight exact values are kept, and any other name
                ' falls back to the first colour.
                Select Case dlgCF.sSelectedColor

                    Case Color.FromArgb(255, 255, 255, 215).Name : Note.BackColor = Color.FromArgb(255, 255, 255, 215)
                    Case Color.FromArgb(255, 240, 240, 220).Name : Note.BackColor = Color.FromArgb(255, 240, 240, 220)
                    Case Color.FromArgb(255, 235, 250, 255).Name : Note.BackColor = Color.FromArgb(255, 235, 250, 255)
                    Case Color.FromArgb(255, 200, 255, 255).Name : Note.BackColor = Color.FromArgb(255, 200, 255, 255)
                    Case Color.FromArgb(255, 230, 245, 230).Name : Note.BackColor = Color.FromArgb(255, 230, 245, 230)
                    Case Color.FromArgb(255, 220, 255, 215).Name : Note.BackColor = Color.FromArgb(255, 220, 255, 215)
                    Case Color.FromArgb(255, 255, 240, 240).Name : Note.BackColor = Color.FromArgb(255, 255, 240, 240)
                    Case Color.FromArgb(255, 255, 240, 250).Name : Note.BackColor = Color.FromArgb(255, 255, 240, 250)
                    Case Else : Note.BackColor = Color.FromArgb(255, 255, 255, 215)

                End Select

                ' SyncGUI runs on the updated Note before DashCommand is sent COMM_SETFONT with
                ' this note's key.
                SyncGUI()
                DashCommand.Invoke(COMM_SETFONT, iKey)

            End If

            dlgCF.Dispose()

        Catch ex As Exception

        End Try

    End Sub


#End Region

End Class
