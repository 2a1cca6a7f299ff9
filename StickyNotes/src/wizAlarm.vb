''' <summary>
''' Edits one alarm object in a dialog that is dragged by its header label. The user can turn the
''' alarm on or off, pick a sound, and set either a one-time date and time or a repeat schedule:
''' hourly, daily on chosen weekdays, or monthly. Every click or picker change writes straight into
''' oAlarm, usually resets NextAlarm and reassigns RepeatFrequency to itself, then calls SyncGUI to
''' repaint every control from oAlarm. Because SyncGUI also assigns picker and combo values, it
''' raises their change handlers again; each handler compares before writing, so the echo settles
''' after one extra pass. Save and Cancel only set DialogResult, so by then the edits are already in
''' oAlarm either way.
''' </summary>
Public Class wizAlarm

    ''' <summary>
    ''' True only between a MouseDown and a MouseUp on lbHead; MouseMove ignores movement while it
    ''' is False.
    ''' </summary>
    Dim bDrag As Boolean = False    'click Resize of Form
    ''' <summary>
    ''' Cursor position in screen coordinates when dragging began, the reference that each later
    ''' move is measured from.
    ''' </summary>
    Dim pntMStart As Point  'Start point of The App icon
    Dim pntFStart As Point  'Start point of the Form
    ''' <summary>
    ''' Every handler dereferences this object, so it must be assigned before the form loads. The
    ''' ValueChanged handlers test it for Nothing because they can fire while InitializeComponent is
    ''' still setting initial control values.
    ''' </summary>
    Friend oAlarm As clsAlarm    'copy of the Passed Alarm Object

    Public Sub New()
        InitializeComponent()
        ' Only MouseDown is attached here. MouseMove and MouseUp are bound through Handles
        ' clauses, so removing this line silently disables dragging.
        AddHandler lbHead.MouseDown, AddressOf lbHead_MouseDown
    End Sub

    Private Sub lbHead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The point is converted to screen coordinates because lbHead moves with the form. Client
        ' coordinates would shift under the cursor as the form moved, and the drag would jitter.
        pntMStart = lbHead.PointToScreen(e.Location)
        pntFStart = Me.Location
        bDrag = True
    End Sub

    ''' <summary>
    ''' The form is moved by the cursor's offset from the drag start. For example, a press at screen
    ''' (500,300) with the form at (400,250), followed by a move to (530,310), puts the form at
    ''' (430,260).
    ''' </summary>
    Private Sub lbHead_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseMove
        Try
            If (bDrag = True) Then
                Dim ptM As Point = lbHead.PointToScreen(e.Location)
                Dim intMX As Integer = ptM.X - pntMStart.X
                Me.Left = pntFStart.X + intMX
                Dim intMY As Integer = ptM.Y - pntMStart.Y
                Me.Top = pntFStart.Y + intMY
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Any release ends the drag, and the flag is cleared on both the normal and the exception
    ''' path.
    ''' </summary>
    Private Sub lbHead_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub

    ''' <summary>
    ''' Pressing shows the hover variant of the current on/off image. MouseLeave restores the normal
    ''' image by calling SyncGUI.
    ''' </summary>
    Private Sub picOnOff_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOnOff.MouseDown
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            If oAlarm.IsON Then
                pic.Image = My.Resources.btnOn_MOver
            Else
                pic.Image = My.Resources.btnOff_MOver
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region " Top/Cancel/Close Buttons "

    ''' <summary>
    ''' Close and Cancel share this handler. Setting DialogResult ends a modal ShowDialog, but
    ''' nothing here reverts changes already written to oAlarm.
    ''' </summary>
    Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.Click, picCancel.Click
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnCancel_XRed30_MOver
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picClose.MouseDown, picCancel.MouseDown
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseEnter, picCancel.MouseEnter
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picClose.MouseLeave, picCancel.MouseLeave
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Ends the dialog with OK after one last consistency check on the schedule.
    ''' </summary>
    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            ' The current image is released before the hover image replaces it.
            If Not IsNothing(pic.Image) Then pic.Image.Dispose() : pic.Image = Nothing
            pic.Image = My.Resources.btnOK_CheckGreen30_MOver
            ' A daily repeating alarm with no weekday ticked is switched off on save rather than
            ' returned as on.
            If oAlarm.IsON = True AndAlso oAlarm.Repeat = True Then
                Select Case oAlarm.RepeatFrequency
                    Case clsAlarm.FREQ_DAILY
                        If oAlarm.DailyDays.Count = 0 Then oAlarm.IsON = False
                End Select
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Fills the minute list, shows the alarm's time in the next-date and next-time pickers, then
    ''' paints every control through SyncGUI.
    ''' </summary>
    Private Sub wizAlarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim i As Integer = 0
            Do
                ' The loop adds "00" to "59", 60 items in all, so each item's index equals its
                ' minute value.
                Me.cmbHMinutes.Items.Add(i.ToString("00"))
                i += 1
            Loop Until i > 59
            ' When NextAlarm has already passed, the pickers show a time two minutes before now
            ' instead.
            Dim dd As Date = Now.AddMinutes(-2)
            ' An alarm still to come keeps its own time.
            If oAlarm.NextAlarm > Now Then dd = oAlarm.NextAlarm
            ' Setting these pickers raises their ValueChanged handlers, which may write the picker
            ' value back into NextAlarm before SyncGUI runs.
            Me.dtpNextDate.Value = dd
            Me.dtpNextTime.Value = dd
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Restores the normal on/off image after the hover image set in MouseDown.
    ''' </summary>
    Private Sub picOnOff_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOnOff.MouseLeave
        Try
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Repaints the whole form from oAlarm. It also adjusts NextAlarm when a repeating alarm has
    ''' fallen behind. Every value written into a control is compared first, so the change handlers
    ''' that fire in response find nothing new, and the recursion stops.
    ''' </summary>
    Friend Sub SyncGUI()
        Try
            With oAlarm
                'Set On/Off Button
                If .IsON Then
                    Me.picOnOff.Image = My.Resources.btnOn
                Else
                    Me.picOnOff.Image = My.Resources.btnOff
                End If
                'Enable/Disable/Check Boxes for Sound, Repeat and Reset (Repeat)
                Me.dtpNextDate.Enabled = (.IsON And Not .Repeat)
                Me.dtpNextTime.Enabled = (.IsON And Not .Repeat)
                Me.picSound.Enabled = .IsON
                ' Choosing a sound is possible only when the alarm is on and sound is enabled.
                Me.lbSelectSound.Enabled = (.IsON AndAlso .PlaySound)
                ' Skipping an occurrence only makes sense for an alarm that is on and repeating.
                Me.picSkipAlarm.Enabled = (.IsON And .Repeat)
                If Me.picSkipAlarm.Enabled Then Me.picSkipAlarm.Image = My.Resources.btnSkip30 Else Me.picSkipAlarm.Image = My.Resources.btnSkip30_Disabled
                If .IsON Then
                    If .PlaySound Then Me.picSound.Image = My.Resources.chkBox18Check Else Me.picSound.Image = My.Resources.chkBox18UnCheck
                    If .Repeat Then Me.picRepeat.Image = My.Resources.chkBox18Check Else Me.picRepeat.Image = My.Resources.chkBox18UnCheck
                Else
                    ' While the alarm is off, both boxes show the undetermined image whatever
                    ' their stored flags are; PlaySound and Repeat themselves are kept unchanged.
                    Me.picSound.Image = My.Resources.chkBox18NotSure
                    Me.picRepeat.Image = My.Resources.chkBox18NotSure
                End If
                Me.picRepeat.Enabled = .IsON
            End With

            ' Only an alarm that is on and repeating shows a frequency panel; every other state
            ' falls to the Else branch.
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                ' A repeating alarm whose time has passed is first set one minute before now, so
                ' SetNextAlarm starts from the present rather than from an old time.
                If oAlarm.NextAlarm < Now Then oAlarm.NextAlarm = Now.AddMinutes(-1) : oAlarm.SetNextAlarm()    'set 1 minute into past to force sync
                'if everything adds up - check if syncing required
                Select Case oAlarm.RepeatFrequency
                    Case clsAlarm.FREQ_DAILY
                        ' The option images are released before new ones are assigned. The daily
                        ' branch does this for every image it replaces.
                        If Not IsNothing(Me.picDaily.Image) Then
                            Me.picDaily.Image.Dispose()
                            Me.picDaily.Image = Nothing
                        End If
                        Me.picDaily.Image = My.Resources.optButtonChecked
                        If Not IsNothing(Me.picHourly.Image) Then
                            Me.picHourly.Image.Dispose()
                            Me.picHourly.Image = Nothing
                        End If
                        Me.picHourly.Image = My.Resources.optButtonUnChecked
                        If Not IsNothing(Me.picMonthly.Image) Then
                            Me.picMonthly.Image.Dispose()
                            Me.picMonthly.Image = Nothing
                        End If
                        Me.picMonthly.Image = My.Resources.optButtonUnChecked
                        Me.panHourly.Visible = False
                        Me.panMonthly.Visible = False
                        Me.panDaily.Visible = True

                        ' The daily controls are enabled unconditionally here, because this branch
                        ' is reached only when the alarm is on and repeating.
                        Me.dtpDHour.Enabled = True

                        Me.picD_Mo.Enabled = True
                        If Not IsNothing(Me.picD_Mo.Image) Then
                            Me.picD_Mo.Image.Dispose()
                            Me.picD_Mo.Image = Nothing
                        End If
                        ' DailyDays stores each chosen weekday as a value keyed by its day number.
                        ' Each checkbox is ticked when its DayOfWeek is among the values.
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Monday) Then
                            Me.picD_Mo.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Mo.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_Tu.Enabled = True
                        If Not IsNothing(Me.picD_Tu.Image) Then
                            Me.picD_Tu.Image.Dispose()
                            Me.picD_Tu.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Tuesday) Then
                            Me.picD_Tu.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Tu.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_We.Enabled = True
                        If Not IsNothing(Me.picD_We.Image) Then
                            Me.picD_We.Image.Dispose()
                            Me.picD_We.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Wednesday) Then
                            Me.picD_We.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_We.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_Th.Enabled = True
                        If Not IsNothing(Me.picD_Th.Image) Then
                            Me.picD_Th.Image.Dispose()
                            Me.picD_Th.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Thursday) Then
                            Me.picD_Th.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Th.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_Fr.Enabled = True
                        If Not IsNothing(Me.picD_Fr.Image) Then
                            Me.picD_Fr.Image.Dispose()
                            Me.picD_Fr.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Friday) Then
                            Me.picD_Fr.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Fr.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_Sa.Enabled = True
                        If Not IsNothing(Me.picD_Sa.Image) Then
                            Me.picD_Sa.Image.Dispose()
                            Me.picD_Sa.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Saturday) Then
                            Me.picD_Sa.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Sa.Image = My.Resources.chkBox18UnCheck
                        End If

                        Me.picD_Su.Enabled = True
                        If Not IsNothing(Me.picD_Su.Image) Then
                            Me.picD_Su.Image.Dispose()
                            Me.picD_Su.Image = Nothing
                        End If
                        If oAlarm.DailyDays.Values.Contains(DayOfWeek.Sunday) Then
                            Me.picD_Su.Image = My.Resources.chkBox18Check
                        Else
                            Me.picD_Su.Image = My.Resources.chkBox18UnCheck
                        End If

                        ' The alarm time is copied into the picker only when they differ. An
                        ' unconditional assignment would fire dtpDHour_ValueChanged, which calls
                        ' SyncGUI again.
                        If Me.dtpDHour.Value.Subtract(oAlarm.DailyAlarmTime).TotalSeconds <> 0 Then Me.dtpDHour.Value = oAlarm.DailyAlarmTime

                    ' Hourly mode shows the minute-past combo and the start and end hour window.
                    Case clsAlarm.FREQ_HOURLY
                        Me.picDaily.Image = My.Resources.optButtonUnChecked
                        Me.picHourly.Image = My.Resources.optButtonChecked
                        Me.picMonthly.Image = My.Resources.optButtonUnChecked
                        Me.panMonthly.Visible = False
                        Me.panDaily.Visible = False
                        Me.panHourly.Visible = True

                        Me.cmbHMinutes.Enabled = oAlarm.IsON And oAlarm.Repeat
                        Me.dtpHStartHour.Enabled = oAlarm.IsON And oAlarm.Repeat
                        Me.dtpHEndHour.Enabled = oAlarm.IsON And oAlarm.Repeat

                        ' The minute text is synced only when no list item is selected, that is
                        ' when the text was typed. OrElse keeps CInt from running on non-numeric
                        ' text.
                        If Me.cmbHMinutes.SelectedIndex = -1 Then
                            If Not IsNumeric(Me.cmbHMinutes.Text) OrElse oAlarm.HourlyMinutesPast <> CInt(Me.cmbHMinutes.Text) Then
                                Me.cmbHMinutes.Text = oAlarm.HourlyMinutesPast.ToString("00")  'Sync Minutes if Required
                            End If
                        End If

                        ' Hour, minute and second are compared, not the whole DateTime, so a
                        ' different date part alone does not force a reassignment.
                        If oAlarm.HourlyStartTime.Hour <> Me.dtpHStartHour.Value.Hour OrElse oAlarm.HourlyStartTime.Minute <> Me.dtpHStartHour.Value.Minute OrElse oAlarm.HourlyStartTime.Second <> Me.dtpHStartHour.Value.Second Then Me.dtpHStartHour.Value = oAlarm.HourlyStartTime    'Sync Hourly Start Time
                        If oAlarm.HourlyEndTime.Hour <> Me.dtpHEndHour.Value.Hour OrElse oAlarm.HourlyEndTime.Minute <> Me.dtpHEndHour.Value.Minute OrElse oAlarm.HourlyEndTime.Second <> Me.dtpHEndHour.Value.Second Then Me.dtpHEndHour.Value = oAlarm.HourlyEndTime    'Sync Hourly End Time

                    Case clsAlarm.FREQ_MONTHLY
                        Me.picDaily.Image = My.Resources.optButtonUnChecked
                        Me.picHourly.Image = My.Resources.optButtonUnChecked
                        Me.picMonthly.Image = My.Resources.optButtonChecked
                        Me.panHourly.Visible = False
                        Me.panDaily.Visible = False
                        Me.panMonthly.Visible = True

                        Me.cmbM_Days.Enabled = True
                        Me.dtpM_Hour.Enabled = True

                        ' The day combo text is overwritten only when it differs from the stored
                        ' MonthlyDayString.
                        If oAlarm.MonthlyDayString <> Me.cmbM_Days.Text Then Me.cmbM_Days.Text = oAlarm.MonthlyDayString  'Sync Monthly Day # if Required
                        If Me.dtpM_Hour.Value.Subtract(oAlarm.MonthlyAlarmTime).TotalSeconds <> 0 Then Me.dtpM_Hour.Value = oAlarm.MonthlyAlarmTime 'Change to Value

                    ' A frequency of 0 means repeat is on but no frequency has been chosen yet.
                    ' All three option buttons show as disabled, while the hourly panel stays
                    ' visible with the stored values.
                    Case 0
                        Me.picDaily.Image = My.Resources.optButtonDisabled
                        Me.picHourly.Image = My.Resources.optButtonDisabled
                        Me.picMonthly.Image = My.Resources.optButtonDisabled
                        Me.panDaily.Visible = False
                        Me.panMonthly.Visible = False
                        Me.panHourly.Visible = True

                        If Me.cmbHMinutes.Text.Length = 0 OrElse Not IsNumeric(Me.cmbHMinutes.Text) OrElse CInt(Me.cmbHMinutes.Text) <> oAlarm.HourlyMinutesPast Then
                            Me.cmbHMinutes.Text = oAlarm.HourlyMinutesPast.ToString 'Set First Hourly Alarm Radio button
                        End If

                        If Me.dtpHStartHour.Value.Subtract(oAlarm.HourlyStartTime).TotalSeconds <> 0 Then Me.dtpHStartHour.Value = oAlarm.HourlyStartTime
                        If Me.dtpHEndHour.Value.Subtract(oAlarm.HourlyEndTime).TotalSeconds <> 0 Then Me.dtpHEndHour.Value = oAlarm.HourlyEndTime
                End Select
            Else    'Alarm On/Off (NO REPEAT)
                ' A one-time or switched-off alarm shows all options disabled. The hourly controls
                ' stay on screen but are disabled, because IsON And Repeat is False here.
                Me.picDaily.Image = My.Resources.optButtonDisabled
                Me.picHourly.Image = My.Resources.optButtonDisabled
                Me.picMonthly.Image = My.Resources.optButtonDisabled
                Me.cmbHMinutes.Enabled = oAlarm.IsON And oAlarm.Repeat
                Me.dtpHStartHour.Enabled = oAlarm.IsON And oAlarm.Repeat
                Me.dtpHEndHour.Enabled = oAlarm.IsON And oAlarm.Repeat
                Me.panHourly.Visible = True
                Me.panDaily.Visible = False
                Me.panMonthly.Visible = False
            End If

            ' The final write mirrors NextAlarm, possibly just recalculated, into both pickers.
            ' The pickers' handlers recognise the exact match and do nothing.
            If oAlarm.NextAlarm <> Me.dtpNextDate.Value Then Me.dtpNextDate.Value = oAlarm.NextAlarm
            If oAlarm.NextAlarm <> Me.dtpNextTime.Value Then Me.dtpNextTime.Value = oAlarm.NextAlarm

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Flips the alarm on or off and resets its next time to match the new state.
    ''' </summary>
    Private Sub picOnOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picOnOff.Click
        Try
            Me.oAlarm.IsON = Not oAlarm.IsON 'Toggle ON/OFF
            ' Turning the alarm off resets NextAlarm to now.
            If Me.oAlarm.IsON = False Then  'remove alarm
                Me.oAlarm.NextAlarm = Now
            ElseIf oAlarm.Repeat AndAlso oAlarm.RepeatFrequency <> 0 Then
                Me.oAlarm.RepeatFrequency = Me.oAlarm.RepeatFrequency 'force a re-calc with a change!
            Else
                Me.oAlarm.NextAlarm = Now
            End If
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

#Region "SOUND STUFF"

    ''' <summary>
    ''' Moves a repeating alarm past its current occurrence. The minute is added before SetNextAlarm
    ''' runs, so the recalculation starts after the occurrence being skipped.
    ''' </summary>
    Private Sub picSkipAlarm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSkipAlarm.Click
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            oAlarm.NextAlarm = oAlarm.NextAlarm.AddMinutes(1)   'skip this alarm, set next alarm to one minute later
            oAlarm.SetNextAlarm()
            pic.Image = My.Resources.btnSkip30_MOver
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSkipAlarm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSkipAlarm.MouseDown
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnSkip30_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSkipAlarm_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSkipAlarm.MouseEnter
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnSkip30_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub picSkipAlarm_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSkipAlarm.MouseLeave
        Try
            Dim pic As PictureBox = DirectCast(sender, PictureBox)  'Bring Sender to Normal State
            pic.Image = My.Resources.btnSkip30
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sound can be toggled only while the alarm is on, which matches SyncGUI enabling the checkbox
    ''' only in that state.
    ''' </summary>
    Private Sub picSound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSound.Click, lbSoundOn.Click
        Try
            If oAlarm.IsON Then
                oAlarm.PlaySound = Not oAlarm.PlaySound
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "REPEAT STUFF"

    ''' <summary>
    ''' Repeat can be toggled only while the alarm is on.
    ''' </summary>
    Private Sub picRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picRepeat.Click, lbRepeat.Click
        Try
            If oAlarm.IsON Then
                oAlarm.Repeat = Not oAlarm.Repeat
                ' Leaving repeat mode resets NextAlarm to now, so the newly enabled one-time
                ' pickers start from the current time.
                If oAlarm.Repeat = False Then
                    oAlarm.NextAlarm = Now
                End If
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' NextAlarm is set one minute into the past before the frequency changes, so the check in
    ''' SyncGUI sees a passed time and calls SetNextAlarm for the new frequency.
    ''' </summary>
    Private Sub picHourly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picHourly.Click, lbHourly.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                oAlarm.RepeatFrequency = clsAlarm.FREQ_HOURLY
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same order as the hourly handler: first a past NextAlarm, then the new frequency, then
    ''' SyncGUI recalculates.
    ''' </summary>
    Private Sub picDaily_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDaily.Click, lbDaily.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                oAlarm.RepeatFrequency = clsAlarm.FREQ_DAILY
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the hourly and daily handlers, this one leaves NextAlarm unchanged before switching
    ''' to monthly.
    ''' </summary>
    Private Sub picMonthly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picMonthly.Click, lbMonthly.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                oAlarm.RepeatFrequency = clsAlarm.FREQ_MONTHLY
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Toggles Monday in DailyDays. The key 1 matches the numeric value of DayOfWeek.Monday, and
    ''' removal is by key. After the change, the frequency is reassigned and NextAlarm is set one
    ''' minute back, so SyncGUI recomputes the next occurrence from the new weekday set.
    ''' </summary>
    Private Sub picD_Mo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Mo.Click, lbD_Mo.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Monday) Then
                    oAlarm.DailyDays.Remove(1)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(1, DayOfWeek.Monday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Tuesday with key 2.
    ''' </summary>
    Private Sub picD_Tu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Tu.Click, lbD_Tu.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Tuesday) Then
                    oAlarm.DailyDays.Remove(2)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(2, DayOfWeek.Tuesday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Wednesday with key 3.
    ''' </summary>
    Private Sub picD_We_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_We.Click, lbD_We.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Wednesday) Then
                    oAlarm.DailyDays.Remove(3)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(3, DayOfWeek.Wednesday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Thursday with key 4.
    ''' </summary>
    Private Sub picD_Th_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Th.Click, lbD_Th.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Thursday) Then
                    oAlarm.DailyDays.Remove(4)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(4, DayOfWeek.Thursday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Friday with key 5.
    ''' </summary>
    Private Sub picD_Fr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Fr.Click, lbD_Fr.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Friday) Then
                    oAlarm.DailyDays.Remove(5)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(5, DayOfWeek.Friday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Saturday with key 6.
    ''' </summary>
    Private Sub picD_Sa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Sa.Click, lbD_Sa.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Saturday) Then
                    oAlarm.DailyDays.Remove(6)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(6, DayOfWeek.Saturday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same as the Monday handler, for Sunday with key 0, which is the value of DayOfWeek.Sunday.
    ''' </summary>
    Private Sub picD_Su_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picD_Su.Click, lbD_Su.Click
        Try
            If oAlarm.IsON AndAlso oAlarm.Repeat Then
                If oAlarm.DailyDays.Values.Contains(DayOfWeek.Sunday) Then
                    oAlarm.DailyDays.Remove(0)  'remove day to calcule when you reach it next
                Else
                    oAlarm.DailyDays.Add(0, DayOfWeek.Sunday)  'add specific day
                End If
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                oAlarm.NextAlarm = Now.AddMinutes(-1)
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores a new daily time and moves NextAlarm to that time on its current day.
    ''' </summary>
    Private Sub dtpDHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpDHour.ValueChanged
        Try
            If Not IsNothing(Me.oAlarm) Then
                If oAlarm.DailyAlarmTime.Subtract(Me.dtpDHour.Value).TotalSeconds <> 0 Then
                    Me.oAlarm.DailyAlarmTime = Me.dtpDHour.Value
                    ' The day is kept and the hour and minute are replaced, with seconds zeroed.
                    ' For example, NextAlarm on day D at 07:15 and a picker showing 09:40 give day
                    ' D at 09:40:00.
                    Me.oAlarm.NextAlarm = New Date(Me.oAlarm.NextAlarm.Year, Me.oAlarm.NextAlarm.Month, Me.oAlarm.NextAlarm.Day, Me.oAlarm.DailyAlarmTime.Hour, Me.oAlarm.DailyAlarmTime.Minute, 0) 'run a sync
                End If
                ' This runs even when the time is unchanged, for example when SyncGUI's own
                ' assignment raised this event.
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency                                                 'run a sync with date
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter commits a typed day number immediately and is swallowed so it does not reach the form.
    ''' Every other key passes through.
    ''' </summary>
    Private Sub cmbM_Days_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbM_Days.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ValidateMDay()
        Else
            e.Handled = False
        End If
    End Sub

    Private Sub cmbM_Days_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbM_Days.TextChanged

    End Sub

    ''' <summary>
    ''' The list index maps to a day of the month: index 0 to 30 gives day 1 to 31, so index 14
    ''' gives 15. No selection (-1) or any other index falls back to day 1.
    ''' </summary>
    Private Sub cmbM_Days_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbM_Days.SelectedIndexChanged
        Try
            Select Case cmbM_Days.SelectedIndex
                Case 0 To 30
                    oAlarm.MonthlyDayOfMonth = cmbM_Days.SelectedIndex + 1
                Case Else
                    oAlarm.MonthlyDayOfMonth = 1
            End Select
            ' NextAlarm is reset to now before the frequency is reassigned, so the monthly
            ' recalculation starts from the present.
            oAlarm.NextAlarm = Now
            oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
            SyncGUI()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs when focus leaves the combo. The event is never cancelled, so focus always moves on,
    ''' even after invalid text.
    ''' </summary>
    Private Sub cmbM_Days_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmbM_Days.Validating
        ValidateMDay()
    End Sub

    ''' <summary>
    ''' Accepts typed text only when it is a whole number from 1 to 31. Anything else is left in the
    ''' box untouched until the next monthly SyncGUI overwrites it with MonthlyDayString.
    ''' </summary>
    Private Sub ValidateMDay()
        Try
            If IsNumeric(Me.cmbM_Days.Text) AndAlso CInt(Me.cmbM_Days.Text) >= 1 AndAlso CInt(Me.cmbM_Days.Text) <= 31 Then
                oAlarm.MonthlyDayOfMonth = CInt(Me.cmbM_Days.Text)
                oAlarm.NextAlarm = Now
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The stored monthly time is replaced only when it differs from the picker. The frequency is
    ''' then reassigned and the form repainted either way.
    ''' </summary>
    Private Sub dtpM_Hour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpM_Hour.ValueChanged
        Try
            If Not IsNothing(oAlarm) Then
                If dtpM_Hour.Value.Subtract(oAlarm.MonthlyAlarmTime).TotalSeconds <> 0 Then Me.oAlarm.MonthlyAlarmTime = Me.dtpM_Hour.Value 'Change to Value
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbHMinutes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHMinutes.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Applies a typed or selected minute past the hour. Valid values are 0 to 59, and list items
    ''' such as "07" convert to 7.
    ''' </summary>
    Private Sub cmbHMinutes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHMinutes.TextChanged
        Try
            If IsNumeric(Me.cmbHMinutes.Text) AndAlso (CInt(Me.cmbHMinutes.Text) >= 0 And CInt(Me.cmbHMinutes.Text) < 60) Then
                If oAlarm.HourlyMinutesPast <> CInt(Me.cmbHMinutes.Text) Then
                    ' NextAlarm is first set to now, so the rebuilt time uses the current date and
                    ' hour. For example, at 10:47:33 with minutes 15 the result is 10:15:00. That
                    ' time is already past, so when the alarm is on and repeating, SyncGUI pulls
                    ' it to a minute ago and calls SetNextAlarm.
                    oAlarm.NextAlarm = Now
                    oAlarm.HourlyMinutesPast = CInt(Me.cmbHMinutes.Text)
                    oAlarm.NextAlarm = New Date(Me.oAlarm.NextAlarm.Year, Me.oAlarm.NextAlarm.Month, Me.oAlarm.NextAlarm.Day, Me.oAlarm.NextAlarm.Hour, Me.oAlarm.HourlyMinutesPast, 0)
                    SyncGUI()
                End If
            Else
                ' Empty, non-numeric or out-of-range text resets the stored minutes to 0.
                oAlarm.HourlyMinutesPast = 0
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores a new hourly start time and keeps the end hour after it.
    ''' </summary>
    Private Sub dtpHStartHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHStartHour.ValueChanged
        Try
            If Not IsNothing(oAlarm) Then
                If oAlarm.HourlyStartTime.Hour <> dtpHStartHour.Value.Hour OrElse oAlarm.HourlyStartTime.Minute <> dtpHStartHour.Value.Minute OrElse oAlarm.HourlyStartTime.Second <> dtpHStartHour.Value.Second Then
                    oAlarm.HourlyStartTime = dtpHStartHour.Value
                End If
                ' An end hour not after the start hour is pushed to one hour past the start. For
                ' example, start 09:00 with end 08:00 moves the end to 10:00. That assignment
                ' raises the end picker's own handler.
                If dtpHEndHour.Value.Hour <= dtpHStartHour.Value.Hour Then dtpHEndHour.Value = dtpHStartHour.Value.AddHours(1)
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores a new hourly end time and keeps the start hour before it.
    ''' </summary>
    Private Sub dtpHEndHour_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpHEndHour.ValueChanged
        Try
            If Not IsNothing(oAlarm) Then
                If oAlarm.HourlyEndTime.Hour <> dtpHEndHour.Value.Hour OrElse oAlarm.HourlyEndTime.Minute <> dtpHEndHour.Value.Minute OrElse oAlarm.HourlyEndTime.Second <> dtpHEndHour.Value.Second Then
                    oAlarm.HourlyEndTime = dtpHEndHour.Value
                End If
                ' A start hour at or after the end hour is pulled back to one hour before the end.
                ' For example, end 08:00 with start 09:00 moves the start to 07:00.
                If dtpHStartHour.Value.Hour >= dtpHEndHour.Value.Hour Then dtpHStartHour.Value = dtpHEndHour.Value.AddHours(-1)
                oAlarm.RepeatFrequency = oAlarm.RepeatFrequency
                SyncGUI()
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Replaces the time of NextAlarm with the picker's hour and minute and keeps its date.
    ''' </summary>
    Private Sub dtpNextTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpNextTime.ValueChanged
        Try
            If Not IsNothing(oAlarm) Then
                ' For example, NextAlarm on day D at 14:30 and a picker showing 16:45:20 give day
                ' D at 16:45:00.
                Dim calcDate As Date = New Date(oAlarm.NextAlarm.Year, oAlarm.NextAlarm.Month, oAlarm.NextAlarm.Day, Me.dtpNextTime.Value.Hour, Me.dtpNextTime.Value.Minute, 0)
                ' An exact match is the echo of SyncGUI's own assignment and is ignored.
                If dtpNextTime.Value = oAlarm.NextAlarm Then
                ElseIf oAlarm.NextAlarm <> calcDate Then
                    oAlarm.NextAlarm = calcDate
                    ' Writing the rounded value back drops the picker's seconds. The event fires
                    ' again and then hits the exact-match branch.
                    dtpNextTime.Value = calcDate
                    SyncGUI()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Takes the date from this picker, copies it whole into NextAlarm, and rebuilds the time
    ''' picker from the time picker's own date and NextAlarm's previous hour and minute.
    ''' </summary>
    Private Sub dtpNextDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpNextDate.ValueChanged
        Try
            If Not IsNothing(oAlarm) Then
                Dim calcDate As Date = New Date(dtpNextTime.Value.Year, dtpNextTime.Value.Month, dtpNextTime.Value.Day, oAlarm.NextAlarm.Hour, oAlarm.NextAlarm.Minute, 0)
                If dtpNextDate.Value = oAlarm.NextAlarm Then
                ElseIf oAlarm.NextAlarm <> dtpNextDate.Value Then
                    oAlarm.NextAlarm = dtpNextDate.Value
                    dtpNextTime.Value = calcDate
                    SyncGUI()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

#Region "Sound"

    ''' <summary>
    ''' The label sits on Panel1, and the panel's background image provides the button's pressed,
    ''' hover and normal looks.
    ''' </summary>
    Private Sub lbSelectSound_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbSelectSound.MouseDown
        Try
            Me.Panel1.BackgroundImage = Nothing
            Me.Panel1.BackgroundImage = My.Resources.bntSelectSound_MClick
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbSelectSound_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelectSound.MouseEnter
        Try
            Me.Panel1.BackgroundImage = Nothing
            Me.Panel1.BackgroundImage = My.Resources.bntSelectSound_MOver
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lbSelectSound_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelectSound.MouseLeave
        Try
            Me.Panel1.BackgroundImage = Nothing
            Me.Panel1.BackgroundImage = My.Resources.bntSelectSound
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens the sound picker on a clone of the alarm. Only SoundFile is copied back, and only on
    ''' OK, so cancelling leaves this alarm's sound unchanged.
    ''' </summary>
    Private Sub lbSelectSound_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbSelectSound.Click
        Try
            Dim stp As New picSound
            stp.oAlarm = oAlarm.Clone
            Me.Panel1.BackgroundImage = Nothing
            Me.Panel1.BackgroundImage = My.Resources.bntSelectSound
            If stp.ShowDialog = Windows.Forms.DialogResult.OK Then
                oAlarm.SoundFile = stp.oAlarm.SoundFile
            End If
            stp.Dispose()
            If oAlarm.SoundFile.Length > 0 Then
                ' The tooltip shows just the file name without its extension, in upper case; for
                ' example, Bell.wav appears as BELL.
                ttipAlarm.SetToolTip(Me.lbSelectSound, "Current Sound:" & vbCrLf & vbCrLf & IO.Path.GetFileNameWithoutExtension(oAlarm.SoundFile).ToUpper)
            Else
                ttipAlarm.SetToolTip(Me.lbSelectSound, "No Sound Selected")
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region

End Class
