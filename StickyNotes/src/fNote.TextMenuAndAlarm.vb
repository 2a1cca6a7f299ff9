' Handles a note window's text context menu, its lock and alarm buttons, and the timer that makes
' the header blink while an alarm is on. Menu items edit the rich text box txNoteRT, either
' through its own clipboard methods or by rebuilding its Text from substrings. Deleting a line
' relies on GetLinesWBounds to map the caret to a line. Alarm actions change Note.Alarm, switch
' tmrAlarm off, ask the dashboard through DashCommand to stop playback, and call SyncGUI to
' refresh the window. Most handlers end in an empty Catch, so their failures are silently ignored.
Option Strict On

Imports System.ComponentModel

Partial Public Class fNote
    Inherits System.Windows.Forms.Form

#Region "Control Events"


#Region "(Loading, Unload, Shown) Events"

#End Region


#Region "Mouse Events"

    ''' <summary>
    ''' Clicking the unlock button shows the lock image again and then runs the same registration as
    ''' the Register menu item.
    ''' </summary>
    Private Sub picUnLock_Click(sender As Object, e As EventArgs) Handles picUnLock.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' The replaced bitmap is disposed before the next one is assigned, so it does not
            ' linger until finalization. The same pattern repeats in every button image handler
            ' here.
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            pic.Image = My.Resources.btnLock30
            Register()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Shows the pressed image while the mouse button is held down. MouseEnter and MouseLeave swap
    ''' the hover and normal images.
    ''' </summary>
    Private Sub picUnLock_MouseDown(sender As Object, e As MouseEventArgs) Handles picUnLock.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            pic.Image = My.Resources.btnLock30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picUnLock_MouseEnter(sender As Object, e As EventArgs) Handles picUnLock.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            pic.Image = My.Resources.btnLock30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picUnLock_MouseLeave(sender As Object, e As EventArgs) Handles picUnLock.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            pic.Image = My.Resources.btnLock30
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Menu Events"
#Region "NoteBox Menu Events"

    'NoteBox Main Menu Events

    Private Sub mnuCLoadAtStartup_Click(sender As Object, e As EventArgs) Handles mnuCLoadAtStartup.Click
        Try
            ' The current startup state is read back through DashCommand rather than trusted from
            ' the Note, then inverted. If startup was on, the toggle turns it off and
            ' COMM_REM_STARTUP is sent, otherwise COMM_SET_STARTUP.
            Note.RunAtStartup = DashCommand.Invoke(COMM_STARTUP_ON, iKey)
            Note.RunAtStartup = Not Note.RunAtStartup
            If Note.RunAtStartup Then
                DashCommand.Invoke(COMM_SET_STARTUP, iKey)
            Else
                DashCommand.Invoke(COMM_REM_STARTUP, iKey)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the purchase page in the default handler. If that launch throws, a second site is
    ''' opened instead, and a failure there is not caught.
    ''' </summary>
    Private Sub mnuCBuy_Click(sender As Object, e As EventArgs) Handles mnuCBuy.Click
        Try
            Process.Start("https://www.iportis.com/buynow.php?pid=YOUR_PRODUCT_ID&noshop=1")
        Catch ex As Exception
            Process.Start("http://www.notesmaker.example")
        End Try
    End Sub

    Private Sub mnuCRegister_Click(sender As Object, e As EventArgs) Handles mnuCRegister.Click
        Try
            Register()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Registers the license, then has the dashboard validate it again and store the new level.
    ''' Unlike the event handlers, it rethrows failures to its caller.
    ''' </summary>
    Private Sub Register()
        Try
            ' The level is captured before registration because the DashCommand below depends on
            ' what it was, not on the new value.
            Dim prevLicLevel As Integer = My.Forms.snDash.iLicLevel
            Dim lic As New velbeVel.License()
            lic.Register(My.Forms.snDash.ApplicationDataPath, "SOFTWARE\\Custom BrideLor\\Sticky Notes", Application.ProductName, "STN", True, 0.0004F, 0)
            My.Forms.snDash.iLicLevel = My.Forms.snDash.ValidateLicense()
            ' COMM_DELETE is sent for this note's iKey only when the level before registration was
            ' 0, whatever the outcome of the registration.
            If prevLicLevel = 0 Then
                DashCommand.Invoke(COMM_DELETE, iKey)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'Note Box ContextMenu Events

    Private Sub mnuCNoteBox_Opening(sender As Object, e As CancelEventArgs) Handles mnuCNoteBox.Opening
        ' Rebuilds the state of the context menu every time it opens, so it matches the current
        ' text, selection, clipboard and note flags.
        Try
            If LicenseLocked Then
                mnuCBoxUndo.Enabled = False
                mnuCBoxCut.Enabled = False
                mnuCBoxCopy.Enabled = False
                mnuCBoxDeleteText.Enabled = False
                mnuCBoxSelectAll.Enabled = False
                mnuCBoxCopyAll.Enabled = False
                mnuCBoxCutAll.Enabled = False
                mnuCBoxDeleteAllText.Enabled = False
                mnuCBoxNewNote.Enabled = False
                mnuCBoxPin.Enabled = False
                mnuCBoxRollUp.Enabled = False
                mnuCBoxDeleteNote.Enabled = False
                mnuCBoxMinimize.Enabled = False
                mnuCBoxColorFont.Enabled = False
                mnuCBoxWWrap.Enabled = False
                mnuCBoxASize.Enabled = False
                DashCommand.Invoke(COMM_REM_STARTUP, iKey)
            End If

            ' These assignments run even when LicenseLocked is set, so for undo, cut, copy,
            ' delete, select-all, copy-all, cut-all and delete-all, the text state set here
            ' decides the final Enabled value. Undo is offered only if the saved text is not blank
            ' and differs from the current text.
            mnuCBoxUndo.Enabled = (sUndoText.Trim.Length > 0 AndAlso sUndoText <> txNoteRT.Text)
            mnuCBoxCut.Enabled = txNoteRT.SelectedText.Length > 0
            mnuCBoxCopy.Enabled = txNoteRT.SelectedText.Length > 0
            mnuCBoxPaste.Enabled = Clipboard.ContainsText()
            mnuCBoxDeleteText.Enabled = txNoteRT.SelectedText.Length > 0
            mnuCBoxSelectAll.Enabled = txNoteRT.Text.Length > 0
            mnuCBoxCopyAll.Enabled = txNoteRT.Text.Length > 0
            mnuCBoxCutAll.Enabled = txNoteRT.Text.Length > 0
            mnuCBoxDeleteAllText.Enabled = txNoteRT.Text.Length > 0

            ' The pin and roll-up items toggle, so their caption and icon show the action a click
            ' would take, not the current state.
            If Note.TopMost Then
                mnuCBoxPin.Image = My.Resources.mnuUnPin18
                mnuCBoxPin.Text = "Un-Pin Current"
            Else
                mnuCBoxPin.Image = My.Resources.mnuPin18
                mnuCBoxPin.Text = "Pin On Top"
            End If

            If Note.RolledUp Then
                mnuCBoxRollUp.Image = My.Resources.mnuUnRoll18
                mnuCBoxRollUp.Text = "Un-Roll Current"
            Else
                mnuCBoxRollUp.Image = My.Resources.mnuRollUp18
                mnuCBoxRollUp.Text = "Roll-Up Current"
            End If

            ' The auto-size, word-wrap and tips items show a green check image as a checkmark
            ' instead of using the Checked property.
            If Note.AutoSize Then
                mnuCBoxASize.Image = My.Resources.mnuCheckGreen
            Else
                mnuCBoxASize.Image = Nothing
            End If

            If Note.WordWrap Then
                mnuCBoxWWrap.Image = My.Resources.mnuCheckGreen
            Else
                mnuCBoxWWrap.Image = Nothing
            End If

            If Note.ShowTips Then
                mnuCBoxShowTips.Image = My.Resources.mnuCheckGreen
            Else
                mnuCBoxShowTips.Image = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "Cut, Copy, Undo, etc..."

    Private Sub mnuCBoxUndo_Click(sender As Object, e As EventArgs) Handles mnuCBoxUndo.Click
        Try
            ' Restores the saved text as a whole. There is no step-by-step undo history.
            If sUndoText.Length > 0 Then
                txNoteRT.Text = sUndoText
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxCut_Click(sender As Object, e As EventArgs) Handles mnuCBoxCut.Click
        Try
            txNoteRT.Cut()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxCopy_Click(sender As Object, e As EventArgs) Handles mnuCBoxCopy.Click
        Try
            txNoteRT.Copy()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxPaste_Click(sender As Object, e As EventArgs) Handles mnuCBoxPaste.Click
        Try
            txNoteRT.Paste()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxDeleteText_Click(sender As Object, e As EventArgs) Handles mnuCBoxDeleteText.Click
        Try
            ' Cuts the selection out by joining the text before and after it, so the clipboard is
            ' not touched. For example, "hello" with SelectionStart 1 and SelectionLength 3
            ' becomes "h" & "o" = "ho".
            Dim newText As String = txNoteRT.Text.Substring(0, txNoteRT.SelectionStart)
            newText &= txNoteRT.Text.Substring(txNoteRT.SelectionStart + txNoteRT.SelectionLength)
            txNoteRT.Text = newText
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxSelectAll_Click(sender As Object, e As EventArgs) Handles mnuCBoxSelectAll.Click
        Try
            txNoteRT.SelectAll()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxCopyAll_Click(sender As Object, e As EventArgs) Handles mnuCBoxCopyAll.Click
        Try
            txNoteRT.SelectAll()
            txNoteRT.Copy()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxCutAll_Click(sender As Object, e As EventArgs) Handles mnuCBoxCutAll.Click
        Try
            txNoteRT.SelectAll()
            txNoteRT.Cut()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxDeleteAllText_Click(sender As Object, e As EventArgs) Handles mnuCBoxDeleteAllText.Click
        Try
            txNoteRT.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCBoxDeleteLine_Click(sender As Object, e As EventArgs) Handles mnuCBoxDeleteLine.Click
        ' Removes the whole line that holds the caret and rebuilds the text from the remaining
        ' lines.
        Try
            Dim lines As SortedDictionary(Of Integer, LineBounds) = GetLinesWBounds()
            ' Collapsing the selection makes SelectionStart the single caret position used for the
            ' lookup.
            txNoteRT.SelectionLength = 0
            Dim caret As Integer = txNoteRT.SelectionStart
            Dim lineKey As Integer = -1

            For Each kv As KeyValuePair(Of Integer, LineBounds) In lines
                If caret >= kv.Value.StartIDX AndAlso caret <= kv.Value.EndIDX Then
                    lineKey = kv.Key
                End If
            Next

            ' If no line matched, or GetLinesWBounds failed and returned an empty dictionary, the
            ' text is left unchanged.
            If lineKey > -1 Then
                Dim newText As String = ""
                lines.Remove(lineKey)
                ' Each kept LineText still ends with its line feed. Removing the last line
                ' therefore leaves a trailing line feed on the line before it.
                For Each key As Integer In lines.Keys
                    newText &= lines(key).LineText
                Next
                txNoteRT.Text = newText
            End If

            ' The caret goes back to its old index, which may now fall inside the following line.
            txNoteRT.SelectionStart = caret
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Splits the text into lines keyed by their zero-based line number. Each entry holds the line
    ''' with its line feed, the index where it starts, and EndIDX, which equals the next line's
    ''' StartIDX. Any failure yields an empty dictionary.
    ''' </summary>
    Private Function GetLinesWBounds() As SortedDictionary(Of Integer, LineBounds)
        Dim result As SortedDictionary(Of Integer, LineBounds)
        Try
            Dim lines As New SortedDictionary(Of Integer, LineBounds)
            ' Turning CRLF into LF makes every line break count as one character, so the computed
            ' indices step by one per break.
            Dim text As String = txNoteRT.Text.Replace(vbCrLf, vbLf)
            Dim parts As String() = text.Split(ControlChars.Lf)

            For k As Integer = 0 To parts.Length - 1
                parts(k) = parts(k) & vbLf
            Next

            ' The split drops the separators, so a line feed is added back to every part. The last
            ' part loses it again: it never had one, and it is empty when the text ended with one.
            parts(parts.Length - 1) = parts(parts.Length - 1).TrimEnd(ControlChars.Lf)

            Dim pos As Integer = 0
            For l As Integer = 0 To parts.Length - 1
                Dim lb As LineBounds = New LineBounds()
                lb.LineText = parts(l)
                lb.StartIDX = pos
                pos = pos + parts(l).Length
                lb.EndIDX = pos
                lines.Add(l, lb)
            Next

            result = lines
        Catch ex As Exception
            result = New SortedDictionary(Of Integer, LineBounds)
        End Try
        Return result
    End Function

#End Region

#End Region

#Region "Paste Special Characters"

    ''' <summary>
    ''' One handler serves every special-character item. The sender's Name picks the character code,
    ''' and the character replaces the current selection.
    ''' </summary>
    Private Sub mnuC_SCSpecialChars_Click(sender As Object, e As EventArgs) Handles mnuC_SC149.Click, mnuC_SC133.Click, mnuC_SC174.Click, mnuC_SC169.Click, mnuC_SC153.Click, mnuC_SC128.Click, mnuC_SC162.Click, mnuC_SC163.Click, mnuC_SC167.Click, mnuC_SC182.Click, mnuC_SC188.Click, mnuC_SC189.Click, mnuC_SC190.Click, mnuC_SC247.Click, mnuC_SC181.Click, mnuC_SC248.Click
        Try
            Dim selStart As Integer = txNoteRT.SelectionStart
            Dim selLength As Integer = txNoteRT.SelectionLength
            Dim selEnd As Integer = selStart + selLength
            ' Chr(0) marks "no match". A sender that is not one of the listed items leaves it set,
            ' and nothing is inserted.
            Dim ch As Char = Chr(0)
            Dim mnu As ToolStripMenuItem = CType(sender, ToolStripMenuItem)

            Select Case mnu.Name
                Case mnuC_SC149.Name
                    ' Chr converts these codes with the system's ANSI code page, so the character
                    ' each one produces depends on that code page.
                    ch = Chr(149)
                Case mnuC_SC133.Name
                    ch = Chr(133)
                Case mnuC_SC174.Name
                    ch = Chr(174)
                Case mnuC_SC169.Name
                    ch = Chr(169)
                Case mnuC_SC153.Name
                    ch = Chr(153)
                Case mnuC_SC128.Name
                    ch = Chr(128)
                Case mnuC_SC162.Name
                    ch = Chr(162)
                Case mnuC_SC163.Name
                    ch = Chr(163)
                Case mnuC_SC167.Name
                    ch = Chr(167)
                Case mnuC_SC181.Name
                    ch = Chr(181)
                Case mnuC_SC182.Name
                    ch = Chr(182)
                Case mnuC_SC188.Name
                    ch = Chr(188)
                Case mnuC_SC189.Name
                    ch = Chr(189)
                Case mnuC_SC190.Name
                    ch = Chr(190)
                Case mnuC_SC247.Name
                    ch = Chr(247)
                Case mnuC_SC248.Name
                    ch = Chr(248)
            End Select

            If ch <> Chr(0) Then
                ' The selection is replaced by the one character, and the caret lands right after
                ' it. For example, "abcdefg" with SelectionStart 2 and SelectionLength 3 becomes
                ' "ab" & ch & "fg", with the caret at 3.
                txNoteRT.Text = txNoteRT.Text.Substring(0, selStart) & ch & txNoteRT.Text.Substring(selEnd)
                txNoteRT.SelectionStart = selStart + 1
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#End Region

#Region "Head, Foot Label Click Events"

    Private Sub lbHead_Click(sender As Object, e As EventArgs) Handles lbHead.Click
    End Sub

#End Region

#Region "Alarm Events"
#Region "AlarmX Button Events"

    ''' <summary>
    ''' When the alarm is on, a left click opens the alarm menu. When it is off, any click opens the
    ''' alarm wizard.
    ''' </summary>
    Private Sub picAlarm_Click(sender As Object, e As MouseEventArgs) Handles picAlarm.MouseClick
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If

            If Note.Alarm.IsON Then
                pic.Image = My.Resources.btnClock_Blue30_MOver
                If e.Button = MouseButtons.Left Then
                    ' The menu normally opens above the button. For a rolled-up note in the top
                    ' half of the screen, it opens 25 pixels below the button's top edge instead.
                    ' The x offset puts the menu's right edge 45 pixels past the button's left
                    ' edge.
                    If Not Note.RolledUp Then
                        mnuCAlarm.Show(CType(sender, Control), New Point(-mnuCAlarm.Width + 45, -mnuCAlarm.Height - 5))
                    ElseIf Me.Top < Note.ScreenArea.Height \ 2 Then
                        mnuCAlarm.Show(CType(sender, Control), New Point(-mnuCAlarm.Width + 45, 25))
                    Else
                        mnuCAlarm.Show(CType(sender, Control), New Point(-mnuCAlarm.Width + 45, -mnuCAlarm.Height - 5))
                    End If
                End If
            Else
                pic.Image = My.Resources.btnClock_Red30_MOver
                Dim wiz As New wizAlarm()
                ' The wizard edits a clone, so cancelling leaves Note.Alarm untouched. Only an OK
                ' result copies the edited clone back.
                wiz.oAlarm = Note.Alarm.Clone
                If wiz.ShowDialog() = DialogResult.OK Then
                    Note.Alarm = wiz.oAlarm.Clone
                End If
                wiz.Dispose()
                ' SyncGUI runs whether or not the dialog was accepted, so the window reflects the
                ' alarm as it now stands.
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picAlarm_MouseEnter(sender As Object, e As EventArgs) Handles picAlarm.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            ' The button is blue while the alarm is on and red while it is off. The hover, pressed
            ' and normal images each follow that color.
            If Note.Alarm.IsON Then
                pic.Image = My.Resources.btnClock_Blue30_MOver
            Else
                pic.Image = My.Resources.btnClock_Red30_MOver
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picAlarm_MouseDown(sender As Object, e As MouseEventArgs) Handles picAlarm.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            If Note.Alarm.IsON Then
                pic.Image = My.Resources.btnClock_Blue30_MClick
            Else
                pic.Image = My.Resources.btnClock_Red30_MClick
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picAlarm_MouseLeave(sender As Object, e As EventArgs) Handles picAlarm.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            If Not IsNothing(pic.Image) Then
                pic.Image.Dispose()
                pic.Image = Nothing
            End If
            If Note.Alarm.IsON Then
                pic.Image = My.Resources.btnClock_Blue30
            Else
                pic.Image = My.Resources.btnClock_Red30
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "mnuCAlarm Events"

    Private Sub mnuCAlarm_Opening(sender As Object, e As CancelEventArgs) Handles mnuCAlarm.Opening
        Try
            ' Snooze is enabled only once the current time has passed NextAlarm. For example, with
            ' NextAlarm at 10:00 and the time now 10:02, TotalMinutes is 2 and the item is
            ' enabled. Skip applies only to repeating alarms, and Mute follows bMutable.
            mnuCA_Snooze.Enabled = Now.Subtract(Note.Alarm.NextAlarm).TotalMinutes > 0
            mnuCA_Cancel.Enabled = Note.Alarm.IsON
            mnuCA_Skip.Enabled = Note.Alarm.Repeat
            mnuCA_Mute.Enabled = bMutable
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCA_Reschedule_Click(sender As Object, e As EventArgs) Handles mnuCA_Reschedule.Click
        Try
            ' The clone is taken before IsON is cleared, so a cancelled wizard restores the alarm
            ' with its original on state.
            Dim oldAlarm As clsAlarm = Note.Alarm.Clone
            Note.Alarm.IsON = False
            tmrAlarm.Enabled = False
            SyncGUI()
            Dim wiz As New wizAlarm()
            wiz.oAlarm = oldAlarm.Clone
            If bMutable Then
                ' Playback is stopped before the modal dialog opens, so the sound does not keep
                ' going while the user edits the alarm.
                DashCommand.Invoke(COMM_PLAY_STOP, iKey)
            End If
            If wiz.ShowDialog() = DialogResult.OK Then
                Note.Alarm = wiz.oAlarm.Clone
            Else
                Note.Alarm = oldAlarm.Clone
            End If
            wiz.Dispose()
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCA_Cancel_Click(sender As Object, e As EventArgs) Handles mnuCA_Cancel.Click
        Try
            ' Clears the on flag and stops the timer, but leaves the rest of the alarm's settings
            ' in place.
            Note.Alarm.IsON = False
            tmrAlarm.Enabled = False
            If bMutable Then
                DashCommand.Invoke(COMM_PLAY_STOP, iKey)
            End If
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCA_Skip_Click(sender As Object, e As EventArgs) Handles mnuCA_Skip.Click
        Try
            ' Unlike the other actions, this sends the stop command without checking bMutable.
            DashCommand.Invoke(COMM_PLAY_STOP, iKey)
            ' NextAlarm is moved one minute forward before SetNextAlarm is called.
            Note.Alarm.NextAlarm = Note.Alarm.NextAlarm.AddMinutes(1)
            Note.Alarm.SetNextAlarm()
            tmrAlarm.Enabled = False
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCA_Snooze_Click(sender As Object, e As EventArgs) Handles mnuCA_Snooze.Click
        Try
            ' Snooze always means five minutes from the moment of the click, not from the original
            ' alarm time.
            Note.Alarm.NextAlarm = Now.AddMinutes(5)
            tmrAlarm.Enabled = False
            If bMutable Then
                DashCommand.Invoke(COMM_PLAY_STOP, iKey)
            End If
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub mnuCA_Mute_Click(sender As Object, e As EventArgs) Handles mnuCA_Mute.Click
        Try
            ' Mute only stops playback. The alarm's schedule and on state are unchanged.
            If bMutable Then
                DashCommand.Invoke(COMM_PLAY_STOP, iKey)
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Misc. Alarm Button Events"

    Friend Sub SoundAlarm()
        Try
            ' Playback is delegated to the dashboard form, which receives this note's sound file
            ' and iKey.
            My.Forms.snDash.SoundAlarm(Note.Alarm.SoundFile, iKey)
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "tmrAlarm.Tick Code"

    Private Sub tmrAlarm_Tick(sender As Object, e As EventArgs) Handles tmrAlarm.Tick
        Try
            If Note.Alarm.IsON Then
                ' iAlarmImage flips between 1 and 2 on each tick, so the header image is shown on
                ' one tick and cleared on the next, which makes it blink while the alarm is on.
                If iAlarmImage = 1 Then
                    iAlarmImage = 2
                Else
                    iAlarmImage = 1
                End If
                Select Case iAlarmImage
                    Case 1
                        lbHead.Image = My.Resources.alarmTest02
                    Case Else
                        lbHead.Image.Dispose()
                        lbHead.Image = Nothing
                End Select
            End If
            GC.Collect()
            ' Whatever interval the timer started with, it runs at 500 ms after its first tick.
            If tmrAlarm.Interval <> 500 Then
                tmrAlarm.Interval = 500
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#End Region

#End Region


End Class
