' Keeps one sticky-note window's controls in step with its note object and handles the note's
' tool, caption-box and Go To menus. SyncGUI reads the note's settings (colours, font, text, pin,
' roll-up, alarm icon, licence lock and dates) and pushes them onto the controls. The toggle
' handlers flip one flag on the note and then call SyncGUI, so the window is always redrawn from
' the note rather than edited directly. Commands that reach other notes go through the four
' delegates stored by SetDelegates, called with this note's iKey, so SetDelegates must run before
' any of those menu items or the tools menu is used. Most handlers swallow any exception and
' return silently.
Option Explicit On
Option Infer On
Option Strict On

Imports System.ComponentModel

Partial Public Class fNote
    Inherits System.Windows.Forms.Form

#Region " Syncronize GUI to Current Note Object "


    ''' <summary>
    ''' Rebuilds the window's appearance from Me.Note. Toggle handlers call it after changing a
    ''' flag, and it ends by calling SetTTips so tooltips follow the ShowTips setting. Any exception
    ''' abandons the sync part-way, leaving the controls only partly updated.
    ''' </summary>
    Friend Sub SyncGUI()

        Try

            ' Takes the working area of whichever screen currently holds the form. The roll-down
            ' branch uses it below to clip the note height and keep the title bar on screen.
            Note.ScreenArea = Screen.FromControl(Me).WorkingArea

            ' Local alias for the note. It is cleared at the end of the method, which only drops
            ' this local reference.
            Dim cNote As sNote = Me.Note

            'Set GUI to note settings

            'Back Color
            If Me.BackColor <> cNote.BackColor Then
                ' The bar controls are recoloured only inside this check, so they change only when
                ' the form's back colour differs from the note's. The head label is re-checked
                ' separately below.
                Me.BackColor = cNote.BackColor
                Me.txNoteRT.BackColor = cNote.BackColor
                Me.lbHead.BackColor = cNote.BarColor
                Me.picPin.BackColor = cNote.BarColor
                Me.picRollUp.BackColor = cNote.BarColor
                Me.picTools.BackColor = cNote.BarColor
                Me.picClose.BackColor = cNote.BarColor
                Me.lbStatus.BackColor = cNote.BarColor
                Me.picSize.BackColor = cNote.BarColor
            End If

            'Back Color of Lable if Alarm flashing
            If Not IsNothing(lbHead.Image) Then
                ' The head image is removed only while the alarm timer is stopped, so an image
                ' used for a flashing alarm is left in place.
                If Not tmrAlarm.Enabled Then
                    lbHead.Image.Dispose()
                    lbHead.Image = Nothing
                End If
            End If
            ' Checked separately from the block above so the head label regains the bar colour
            ' once an alarm image has been cleared.
            If lbHead.BackColor <> cNote.BarColor Then lbHead.BackColor = cNote.BarColor

            'Font
            txNoteRT.Font = New Drawing.Font(cNote.Font.Name, cNote.Font.Size, cNote.Font.Style)

            'Content text
            If txNoteRT.Text <> Me.Note.Content Then
                ' Text is replaced only when it differs, so a sync does not move the caret while
                ' the user types. When it is replaced, the caret goes back to the stored
                ' CursorPosition with nothing selected.
                txNoteRT.Text = cNote.Content
                txNoteRT.SelectionStart = cNote.CursorPosition
                txNoteRT.SelectionLength = 0
            End If

            'WordWrap
            If txNoteRT.WordWrap <> cNote.WordWrap Then txNoteRT.WordWrap = cNote.WordWrap

            'Pin / TopMost
            Me.TopMost = cNote.TopMost
            ' Each picture-button swap disposes the old image before assigning a new resource
            ' image. The same pattern repeats for every image below.
            With Me.picPin
                If Not IsNothing(.Image) Then
                    .Image.Dispose()
                    .Image = Nothing
                End If
                If cNote.TopMost Then
                    .Image = My.Resources.btnPin30
                Else
                    .Image = My.Resources.btnPin30_NoPin
                End If
            End With

            'Roll Up
            With Me.picRollUp
                If Not IsNothing(.Image) Then
                    .Image.Dispose()
                    .Image = Nothing
                End If
                ' Rolled up: the note shrinks to a 26-pixel strip. The minimum size is lowered
                ' first, so the 26-pixel height set below is not overridden by the 150-pixel
                ' minimum.
                If cNote.RolledUp Then
                    .Image = My.Resources.btnUnRoll30
                    Me.MinimumSize = New Size(300, 26)
                    Me.txNoteRT.Visible = False
                    Me.lbStatus.Visible = False
                    Me.picSize.Visible = False
                    If Not IsNothing(Me.picAlarm.Image) Then
                        Me.picAlarm.Image.Dispose()
                        Me.picAlarm.Image = Nothing
                    End If
                    ' With an alarm on, the blue clock stays visible 24 px left of the tools
                    ' button. The head label's right padding grows from 55 to 75 so the title text
                    ' does not run under the extra icon.
                    If Me.Note.Alarm.IsON Then
                        Me.picAlarm.Left = Me.picTools.Left - 24
                        Me.picAlarm.Image = My.Resources.btnClock_Blue30
                        lbHead.Padding = New Padding(lbHead.Padding.Left, lbHead.Padding.Top, 75, lbHead.Padding.Bottom)
                        ttipNote.SetToolTip(Me.picAlarm, "Next Alarm Scheduled For: " & Me.Note.Alarm.NextAlarm.ToString)
                    Else
                        Me.picAlarm.Image = My.Resources.btnClock_Red30
                        lbHead.Padding = New Padding(lbHead.Padding.Left, lbHead.Padding.Top, 55, lbHead.Padding.Bottom)
                        ' With no alarm, the clock icon is hidden while the note is rolled up. The
                        ' normal padding of 55 is kept.
                        Me.picAlarm.Visible = False
                        ttipNote.SetToolTip(Me.picAlarm, "Schedule Reminder Alarm")
                    End If
                    ' Only the window is resized; the note's stored Size is not touched here, so
                    ' un-rolling can restore the previous full size.
                    Me.Width = cNote.Size.Width
                    Me.Height = 26
                Else
                    .Image = My.Resources.btnRollUp
                    ' Un-rolled: the body, status bar, size grip and alarm icon become visible
                    ' again. The alarm icon is placed 27 px left of the size grip.
                    Me.txNoteRT.Visible = True
                    Me.lbStatus.Visible = True
                    Me.picSize.Visible = True
                    Me.picAlarm.Visible = True
                    Me.picAlarm.Left = picSize.Left - 27

                    ' Right padding goes back to 55 because the clock is no longer beside the
                    ' tools button.
                    lbHead.Padding = New Padding(lbHead.Padding.Left, lbHead.Padding.Top, 55, lbHead.Padding.Bottom)
                    If Not IsNothing(Me.picAlarm.Image) Then
                        Me.picAlarm.Image.Dispose()
                        Me.picAlarm.Image = Nothing
                    End If
                    ' The clock image is picked the same way as in the rolled-up branch: blue with
                    ' the next alarm time when the alarm is on, red with a scheduling prompt when
                    ' it is off.
                    If Me.Note.Alarm.IsON Then
                        Me.picAlarm.Image = My.Resources.btnClock_Blue30
                        ttipNote.SetToolTip(Me.picAlarm, "Next Alarm Scheduled For: " & Me.Note.Alarm.NextAlarm.ToString)
                    Else
                        Me.picAlarm.Image = My.Resources.btnClock_Red30
                        ttipNote.SetToolTip(Me.picAlarm, "Schedule Reminder Alarm")
                    End If
                    ' Restores the full minimum size before applying the note size, so a 26-pixel
                    ' rolled height never survives into the full view.
                    Me.MinimumSize = New Size(300, 150)

                    'Scale down if taller than screen area
                    If cNote.Size.Height > cNote.ScreenArea.Height Then cNote.Size = New Size(cNote.Size.Width, cNote.ScreenArea.Height)

                    'Adjust Top to make sure title bar is visible at all times, always show at least a portion of the form
                    If Me.Top + cNote.Size.Height > cNote.ScreenArea.Y + cNote.ScreenArea.Height Then Me.Top = cNote.ScreenArea.Y + cNote.ScreenArea.Height - cNote.Size.Height
                    ' Together with the line above, this keeps the whole note inside the working
                    ' area where possible. Example: area Y = 0, height 1040; Top = 300, note
                    ' height 800. 300 + 800 = 1100 > 1040, so Top becomes 240. This line then
                    ' stops Top from rising above area Y, so the title bar always stays reachable.
                    If Me.Top < cNote.ScreenArea.Y Then Me.Top = cNote.ScreenArea.Y
                    ' Applied after Top is settled and after the height was clipped to the screen
                    ' height.
                    Me.Size = cNote.Size
                End If
            End With

            'Locked?
            Me.picBuy.Visible = Me.LicenseLocked
            ' While the licence is locked, the buy and unlock buttons show and the note text
            ' cannot be edited.
            Me.picUnLock.Visible = Me.LicenseLocked
            Me.txNoteRT.ReadOnly = Me.LicenseLocked

            'Time and Date
            If Me.Width < 500 Then
                ' Below 500 px width, only short dates fit in the status bar. Wider notes use the
                ' "g" format, which also includes the short time.
                Me.lbStatus.Text = "Created: " & cNote.CreationDate.ToShortDateString & "    Updated: " & cNote.UpdatedDate.ToShortDateString
            Else
                Me.lbStatus.Text = "Created: " & cNote.CreationDate.ToString("g") & "    Updated: " & cNote.UpdatedDate.ToString("g")
            End If

            cNote = Nothing

            ' Called last so tooltip texts reflect the ShowTips value of the note just synced.
            SetTTips()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub


#End Region

    ''' <summary>
    ''' Stores the four callbacks through which this window asks for commands, closing, the sorted
    ''' key list and key-to-title lookups. Until this runs those fields are Nothing, and every
    ''' handler that invokes them fails into its silent Catch.
    ''' </summary>
    Friend Sub SetDelegates(ByVal NDashCmd As snDash._DashCommand, _
                                 ByVal NCloseGUI As snDash._CloseGUI, _
                                 ByVal NGetSordedKeys As snDash._GetSortedKeys, _
                                 ByVal NKeyTitleRefs As snDash._GetKeyTitleRefs)
        Try

            Me.DashCommand = NDashCmd
            Me.CloseGUI = NCloseGUI
            Me.GetSortedKeys = NGetSordedKeys
            Me.GetKeyTitleRefs = NKeyTitleRefs

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCCloseAll.Click

        Try

            ' Passes -1 rather than this note's key.
            Me.CloseGUI.Invoke(-1)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub NewNoteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCNew.Click, mnuCBoxNewNote.Click

        Try

            ' The new note is requested through the command delegate. This handler serves both the
            ' tools menu and the caption-box menu.
            Me.DashCommand.Invoke(COMM_NEW_NOTE, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Shared by the roll-up picture and the caption-box item. It flips the flag on the note, then
    ''' lets SyncGUI do all the layout work.
    ''' </summary>
    Private Sub picRollUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRollUp.Click, mnuCBoxRollUp.Click

        Try

            Me.Note.RolledUp = Not Me.Note.RolledUp
            Me.SyncGUI()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Shows the pressed image matching the current state. SyncGUI replaces it after the click
    ''' toggles the state.
    ''' </summary>
    Private Sub picRollUp_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRollUp.MouseDown

        Try
            ' The cast assumes the sender is a PictureBox, which holds for picRollUp, the only
            ' control this handler is attached to.
            With DirectCast(sender, PictureBox)
                If Not IsNothing(.Image) Then
                    .Image.Dispose()
                    .Image = Nothing
                End If
                If Me.Note.RolledUp Then
                    .Image = My.Resources.btnUnRoll30_MClick
                Else
                    .Image = My.Resources.btnRollUp30_MClick
                End If
            End With

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Hover image, chosen by the same RolledUp test as the press image.
    ''' </summary>
    Private Sub picRollUp_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRollUp.MouseEnter

        Try
            With DirectCast(sender, PictureBox)
                If Not IsNothing(.Image) Then
                    .Image.Dispose()
                    .Image = Nothing
                End If
                If Me.Note.RolledUp Then
                    .Image = My.Resources.btnUnRoll30_MOver
                Else
                    .Image = My.Resources.btnRollUp30_MOver
                End If
            End With

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Restores the resting image for the current state when the pointer leaves.
    ''' </summary>
    Private Sub picRollUp_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRollUp.MouseLeave

        Try
            With DirectCast(sender, PictureBox)
                If Not IsNothing(.Image) Then
                    .Image.Dispose()
                    .Image = Nothing
                End If
                If Me.Note.RolledUp Then
                    .Image = My.Resources.btnUnRoll30
                Else
                    .Image = My.Resources.btnRollUp30
                End If
            End With

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCAbout.Click

        Try

            Dim FrmAbout As New fAbout()
            ' The dialog is modal, and the form is disposed explicitly afterwards because a form
            ' shown with ShowDialog is not disposed when it closes.
            FrmAbout.ShowDialog()
            FrmAbout.Dispose()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMinimize.Click, mnuCBoxMinimize.Click

        Try

            ' Minimizes only this note window; minimizing all notes goes through the command
            ' delegate instead.
            Me.WindowState = FormWindowState.Minimized

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCDelete.Click, mnuCBoxDeleteNote.Click

        Try

            ' Unlike delete-all, this handler asks for no confirmation before sending the command.
            Me.DashCommand.Invoke(COMM_DELETE, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCPin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCPin.Click, mnuCBoxPin.Click

        Try

            ' Flips the note's pin flag; SyncGUI then applies TopMost and swaps the pin image.
            Me.Note.TopMost = Not Me.Note.TopMost
            Me.SyncGUI()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the tools menu each time it opens: it disables items under a licence lock, sets
    ''' the toggle labels and check images, and rebuilds the Go To list. An exception at any step,
    ''' such as unset delegates, stops the remaining steps.
    ''' </summary>
    Private Sub mnuContextTools_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuContextTools.Opening

        Try

            ' About, Register, Buy, Close Current and Close All are not in this list, so they stay
            ' usable while the licence is locked.
            If Me.LicenseLocked Then
                Me.mnuCNew.Enabled = False
                Me.mnuCPin.Enabled = False
                Me.mnuCRollUp.Enabled = False
                Me.mnuCDelete.Enabled = False
                Me.mnuCMinimize.Enabled = False
                Me.mnuCColorFont.Enabled = False
                Me.mnuCPinAll.Enabled = False
                Me.mnuCUnPinAll.Enabled = False
                Me.mnuCRollUpAll.Enabled = False
                Me.mnuCUnRollAll.Enabled = False
                Me.mnuCDeleteAll.Enabled = False
                Me.mnuCMinimizeAll.Enabled = False
                Me.mnuCGoTo.Enabled = False
                Me.mnuCCloseAllButThis.Enabled = False
                Me.mnuCWordWrap.Enabled = False
                Me.mnuCAutoSize.Enabled = False
                Me.mnuCShowTips.Enabled = False
                Me.mnuCLoadAtStartup.Enabled = False
            End If


            If Not IsNothing(Me.mnuCPin.Image) Then
                Me.mnuCPin.Image.Dispose()
                Me.mnuCPin.Image = Nothing
            End If
            ' The item's image and text describe the action a click will take, which is the
            ' opposite of the current state.
            If Me.Note.TopMost Then
                Me.mnuCPin.Image = My.Resources.mnuUnPin18
                Me.mnuCPin.Text = "Un-Pin Current"
            Else
                Me.mnuCPin.Image = My.Resources.mnuPin18
                Me.mnuCPin.Text = "Pin On Top"
            End If

            If Not IsNothing(Me.mnuCRollUp.Image) Then
                Me.mnuCRollUp.Image.Dispose()
                Me.mnuCRollUp.Image = Nothing
            End If
            If Me.Note.RolledUp Then
                Me.mnuCRollUp.Image = My.Resources.mnuUnRoll18
                Me.mnuCRollUp.Text = "Un-Roll Current"
            Else
                Me.mnuCRollUp.Image = My.Resources.mnuRollUp18
                Me.mnuCRollUp.Text = "Roll-Up Current"
            End If

            ' Embeds the note's menu title so the user sees which note will stay open.
            Me.mnuCCloseAllButThis.Text = "Close All But    ' " & Me.Note.MenuTitle & " '"


            'AutoSize
            If Not IsNothing(Me.mnuCAutoSize.Image) Then
                Me.mnuCAutoSize.Image.Dispose()
                Me.mnuCAutoSize.Image = Nothing
            End If
            ' The check image is the only on/off marker for this item; when the option is off, no
            ' image is shown.
            If Me.Note.AutoSize Then
                Me.mnuCAutoSize.Image = My.Resources.mnuCheckGreen
            Else
                Me.mnuCAutoSize.Image = Nothing
            End If

            'WordWrap
            If Not IsNothing(Me.mnuCWordWrap.Image) Then
                Me.mnuCWordWrap.Image.Dispose()
                Me.mnuCWordWrap.Image = Nothing
            End If
            If Me.Note.WordWrap Then
                Me.mnuCWordWrap.Image = My.Resources.mnuCheckGreen
            Else
                Me.mnuCWordWrap.Image = Nothing
            End If

            'Run Startup:
            If Not IsNothing(Me.mnuCLoadAtStartup.Image) Then
                Me.mnuCLoadAtStartup.Image.Dispose()
                Me.mnuCLoadAtStartup.Image = Nothing
            End If
            ' Startup state is not held by the note. It is asked through the command delegate,
            ' whose Boolean result picks the check mark.
            If Me.DashCommand.Invoke(COMM_STARTUP_ON, iKey) Then
                Me.mnuCLoadAtStartup.Image = My.Resources.mnuCheckGreen
            Else
                Me.mnuCLoadAtStartup.Image = Nothing
            End If

            'ShowTips
            If Not IsNothing(Me.mnuCShowTips.Image) Then
                Me.mnuCShowTips.Image.Dispose()
                Me.mnuCShowTips.Image = Nothing
            End If
            If Me.Note.ShowTips Then
                Me.mnuCShowTips.Image = My.Resources.mnuCheckGreen
            Else
                Me.mnuCShowTips.Image = Nothing
            End If

            'REFRESH SORTED FREQ ITEM IN DASHBOARD VIA DELEGATE COMMAND
            'NEED SORTED LIST OF KEY FREQUENCIES AND KEYS TO TITLE REFERENCES AS WELL
            Dim sKeyFreq As SortedDictionary(Of Long, Integer) = Me.GetSortedKeys.Invoke(iKey)
            ' GetSortedKeys maps a Long sort value to a note key, and GetKeyTitleRefs maps a note
            ' key to its title. Both are fetched fresh each time the menu opens.
            Dim iKeyTitle As Dictionary(Of Integer, String) = Me.GetKeyTitleRefs.Invoke(iKey)
            'Now that we have them, update the GoTo Tools Submenu, remove all items and add the new ones
            Me.mnuCGoTo.DropDownItems.Clear()
            Dim goKey As Long
            ' Walks the sort values from largest to smallest. Example: {5→2, 9→7} adds note 7
            ' first, then note 2. Each item's Tag holds the Integer note key used by
            ' mnuGoToNote_Click. A key missing from the title map throws, and the list stays
            ' partly built.
            For Each goKey In sKeyFreq.Keys.Reverse
                Dim nSubItem As New ToolStripMenuItem
                nSubItem.Tag = sKeyFreq.Item(goKey)
                nSubItem.Text = iKeyTitle.Item(sKeyFreq.Item(goKey))
                ' Handlers are attached only to the new items; the old items were cleared above.
                AddHandler nSubItem.Click, AddressOf mnuGoToNote_Click
                Me.mnuCGoTo.DropDownItems.Add(nSubItem)
            Next

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCRollUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRollUp.Click

        Try

            ' Same toggle as the roll-up picture, but reached from the tools menu.
            Me.Note.RolledUp = Not Me.Note.RolledUp
            Me.SyncGUI()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCPinAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCPinAll.Click

        Try

            ' Pinning every note is done by the dashboard; this window only forwards the command
            ' with its own key.
            Me.DashCommand.Invoke(COMM_PIN_ALL, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCUnPinAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCUnPinAll.Click

        Try

            ' Forwards the un-pin-all command with this window's key.
            Me.DashCommand.Invoke(COMM_UNPIN_ALL, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub RollUpAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCRollUpAll.Click

        Try

            ' Forwards the roll-up-all command with this window's key.
            Me.DashCommand.Invoke(COMM_ROLL_ALL, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub UnRollAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCUnRollAll.Click

        Try

            ' Forwards the un-roll-all command with this window's key.
            Me.DashCommand.Invoke(COMM_UNROLL_ALL, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub DeleteAllNotesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCDeleteAll.Click

        Try

            'Confirm
            Dim resConfirm As MsgBoxResult = MsgBox("Delete Confirmation" & vbNewLine & vbNewLine & _
                  "You are about to delete ALL your notes." & _
                  " Once they are deleted from your computer, they cannot be recovered." & vbNewLine & vbNewLine & _
                  "Do you want to proceede?", MsgBoxStyle.YesNoCancel)
            ' Only Yes goes ahead; No and Cancel both leave without sending the command.
            If resConfirm = MsgBoxResult.Yes Then
                Me.DashCommand.Invoke(COMM_DELETE_ALL, iKey)
            Else
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCMinimizeAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCMinimizeAll.Click

        Try

            ' Forwards the minimize-all command with this window's key.
            Me.DashCommand.Invoke(COMM_MINIMIZE_ALL, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuGoToNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try

            Dim nmenu As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ' The Tag was set to an Integer note key when the Go To list was built, so CInt only
            ' unboxes it.
            Dim sKey As Integer = CInt(nmenu.Tag)
            ' A False result raises an exception that the Catch below absorbs, so a failed go-to
            ' ends the handler with no message.
            If Not Me.DashCommand.Invoke(COMM_SHOW_NOTE, sKey) Then
                Throw New ArgumentException("Go To Command Failed (799)")
            End If

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The Go To items are rebuilt in mnuContextTools_Opening, so nothing is done here.
    ''' </summary>
    Private Sub mnuCGoTo_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCGoTo.DropDownOpening
        'Handled by mnuContextTools_Opening
    End Sub

    Private Sub mnuCWordWrap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCWordWrap.Click, mnuCBoxWWrap.Click

        Try

            ' The flag is flipped first so SyncGUI applies the new WordWrap. SynchTextBox then
            ' runs after the window has been synced.
            Me.Note.WordWrap = Not Me.Note.WordWrap
            Me.SyncGUI()
            Me.SynchTextBox()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCAutoSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCAutoSize.Click, mnuCBoxASize.Click

        'Toggle Autosize State
        Try

            ' Same order as the word-wrap toggle: flip the flag, sync the window, then call
            ' SynchTextBox.
            Me.Note.AutoSize = Not Me.Note.AutoSize
            Me.SyncGUI()
            Me.SynchTextBox()

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    Private Sub mnuCCloseAllButThis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCCloseAllButThis.Click

        Try

            ' Forwards the close-all-but-this command with this window's key.
            Me.DashCommand.Invoke(COMM_CLOSE_ALL_BUT_THIS, iKey)

        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' This handler has no Try block, so an exception from the delegates reaches the caller, unlike
    ''' the other handlers.
    ''' </summary>
    Private Sub mnuCShowTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCShowTips.Click, mnuCBoxShowTips.Click

        ' The flag is flipped before the show or hide command is sent. SyncGUI runs last, so
        ' SetTTips sees the new value.
        Me.Note.ShowTips = Not Me.Note.ShowTips
        If Me.Note.ShowTips Then
            Me.DashCommand.Invoke(COMM_SHOWTTIPS, iKey)
        Else
            Me.DashCommand.Invoke(COMM_HIDETTIPS, iKey)
        End If
        Me.SyncGUI()

    End Sub

    ''' <summary>
    ''' Sets either long help texts or short labels on the buttons and menu items, depending on the
    ''' note's ShowTips flag. It is called at the end of every SyncGUI.
    ''' </summary>
    Private Sub SetTTips()

        Try

            ' Tips on: each title-bar button and menu item gets a heading, a blank line and a
            ' usage description.
            If Me.Note.ShowTips Then
                ttipNote.SetToolTip(Me.picPin, "Pin / Unpin Note" & vbNewLine & vbNewLine & _
                               "Click button to 'Pin' current note on top of other active windows." & vbNewLine & _
                               "Click again to send the note behind active windows.")
                ttipNote.SetToolTip(Me.picRollUp, "Roll-Up / Unroll Note" & vbNewLine & vbNewLine & _
                               "Roll your current note into a narrow strip." & vbNewLine & _
                               "Click again to restore to full size.")
                ttipNote.SetToolTip(Me.lbHead, "Move Note / Set Word-Wrap; Auto-Size" & vbNewLine & vbNewLine & _
                               "Press left mouse button and drag the title bar to a new location." & vbNewLine & _
                               "Double-click the bar to set your current note Word-Wrap and Auto-Size options to ON")
                ttipNote.SetToolTip(Me.picTools, "Tools / Options" & vbNewLine & vbNewLine & _
                               "Click button to show available Tools and Options.")
                ttipNote.SetToolTip(Me.picClose, "Close / Exit" & vbNewLine & vbNewLine & _
                               "Click button to show Close / Exit options.")
                ttipNote.SetToolTip(Me.picSize, "Resize Note" & vbNewLine & vbNewLine & _
                               "Press left mouse button to enable manual note resizing, drag your mouse to set the new note size." & vbNewLine & _
                               "Release left mouse button to accept the new size.")

                Me.mnuCNew.ToolTipText = "Add New Note" & vbNewLine & vbNewLine & _
                                    "Click button to create a new blank note. You can create up to 50 notes."
                Me.mnuCPin.ToolTipText = "Pin / Unpin Note" & vbNewLine & vbNewLine & _
                                  "Click button to 'Pin' current note on top of other active windows." & vbNewLine & _
                                  "Click again to send the note behind active windows."
                Me.mnuCRollUp.ToolTipText = "Roll-Up / Unroll Note" & vbNewLine & vbNewLine & _
                                  "Roll your current note into a narrow strip." & vbNewLine & _
                                  "Click again to restore to full size."
                Me.mnuCDelete.ToolTipText = "Delete Current Note" & vbNewLine & vbNewLine & _
                                  "Click to remove the current note from you notes."
                Me.mnuCMinimize.ToolTipText = "Minimize Current Note"
                Me.mnuCColorFont.ToolTipText = "Set Color and Font" & vbNewLine & vbNewLine & _
                                    "Set the background color for you current note and/or set the font for all your notes."
                Me.mnuCPinAll.ToolTipText = "Pin All Notes" & vbNewLine & vbNewLine & _
                                 "Click to 'Pin' all your notes on top of other active windows."
                Me.mnuCUnPinAll.ToolTipText = "Un-Pin All Notes" & vbNewLine & vbNewLine & _
                                 "Click to send all your notes behind other active windows."
                Me.mnuCRollUpAll.ToolTipText = "Roll-UP All Notes" & vbNewLine & vbNewLine & _
                                 "Roll all your notes into a narrow strip."
                Me.mnuCUnRollAll.ToolTipText = "Un-Roll All Notes" & vbNewLine & vbNewLine & _
                                 "Restore all notes to full size."
                Me.mnuCDeleteAll.ToolTipText = "Delete All Notes" & vbNewLine & vbNewLine & _
                                 "Delete all your notes and create a new blank note."
                Me.mnuCMinimizeAll.ToolTipText = "Minimize All Notes" & vbNewLine & vbNewLine & _
                                 "Minimize / hide all your notes, you can restore individual notes by clicking their icon on the Windows Bar."
                Me.mnuCGoTo.ToolTipText = "Go To:" & vbNewLine & vbNewLine & _
                                    "Select a note from a drop-down list to activate it."
                Me.mnuCCloseAllButThis.ToolTipText = "Close All But the Current" & vbNewLine & vbNewLine & _
                                   "Hide all your notes except the currently active note."
                Me.mnuCWordWrap.ToolTipText = "Word-Wrap" & vbNewLine & vbNewLine & _
                                   "Turn On/Off word wrapping option. This option will manage the text flow (line breaking) in your current note."
                Me.mnuCAutoSize.ToolTipText = "Auto-Size" & vbNewLine & vbNewLine & _
                                   "Turn On/Off note auto-sizing option. This option will manage whether your note will change its size as you type."
                Me.mnuCShowTips.ToolTipText = "Show Tips" & vbNewLine & vbNewLine & _
                                    "Turn On/Off Tip Of The Day and Tool Tip option."
                Me.mnuCLoadAtStartup.ToolTipText = "Load At Startup" & vbNewLine & vbNewLine & _
                                    "Turn On/Of to change Sticky Notes option for starting when your Windows are loaded."
                Me.mnuCAbout.ToolTipText = "About" & vbNewLine & vbNewLine & _
                                    "Show program information."
                Me.mnuCRegister.ToolTipText = "Registration" & vbNewLine & vbNewLine & _
                                    "Load license registration wizard to register your copy of Sticky Notes."
                Me.mnuCBuy.ToolTipText = "Buy License" & vbNewLine & vbNewLine & _
                                    "Go to a secure server to purchase a license activation key."
                Me.mnuCCloseCurrent.ToolTipText = "Close Current Note" & vbNewLine & vbNewLine & _
                                   "Close/hide your current note. You can still access the note from the 'Go To:' menu."
                Me.mnuCCloseAll.ToolTipText = "Close All / Exit" & vbNewLine & vbNewLine & _
                                  "Close all notes and exit Sticky Notes application."

            Else
                ' Tips off: the picture buttons keep a one-line label and the menu items get empty
                ' tooltip text.
                ttipNote.SetToolTip(Me.picPin, "Pin / Unpin Note")
                ttipNote.SetToolTip(Me.picRollUp, "Roll-Up / Unroll Note")
                ' An empty caption leaves the title bar with no tip at all in this mode.
                ttipNote.SetToolTip(Me.lbHead, "")
                ttipNote.SetToolTip(Me.picTools, "Tools / Options")
                ttipNote.SetToolTip(Me.picClose, "Close / Exit")
                ttipNote.SetToolTip(Me.picSize, "Resize Note")

                Me.mnuCNew.ToolTipText = ""
                Me.mnuCPin.ToolTipText = ""
                Me.mnuCRollUp.ToolTipText = ""
                Me.mnuCDelete.ToolTipText = ""
                Me.mnuCMinimize.ToolTipText = ""
                Me.mnuCColorFont.ToolTipText = ""
                Me.mnuCPinAll.ToolTipText = ""
                Me.mnuCUnPinAll.ToolTipText = ""
                Me.mnuCRollUpAll.ToolTipText = ""
                Me.mnuCUnRollAll.ToolTipText = ""
                Me.mnuCDeleteAll.ToolTipText = ""
                Me.mnuCMinimizeAll.ToolTipText = ""
                Me.mnuCGoTo.ToolTipText = ""
                Me.mnuCCloseAllButThis.ToolTipText = ""
                Me.mnuCWordWrap.ToolTipText = ""
                Me.mnuCAutoSize.ToolTipText = ""
                Me.mnuCShowTips.ToolTipText = ""
                Me.mnuCLoadAtStartup.ToolTipText = ""
                Me.mnuCAbout.ToolTipText = ""
                Me.mnuCRegister.ToolTipText = ""
                Me.mnuCBuy.ToolTipText = ""
                Me.mnuCCloseCurrent.ToolTipText = ""
                Me.mnuCCloseAll.ToolTipText = ""

            End If

        Catch ex As Exception
            ' A failure here leaves whatever tooltips were already set.
            Exit Sub
        End Try

    End Sub

End Class
