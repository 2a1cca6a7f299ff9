''' <summary>The alarm jobs through the program, and the schedule rules of clsAlarm.</summary>
Public Class AlarmTests

    ''' <summary>
    ''' Builds an alarm that is on and repeating, set for 9:30 on the given weekdays, and schedules
    ''' it from dFrom. Only the time of day of DailyAlarmTime counts: the asserts find 9:30 on days
    ''' other than its date.
    ''' </summary>
    Private Shared Function Daily(ByVal dFrom As Date, ParamArray aDays As DayOfWeek()) As clsAlarm
        Dim a As New clsAlarm With {.IsON = True, .Repeat = True, .DailyAlarmTime = New Date(2000, 1, 1, 9, 30, 0)}
        For Each dw As DayOfWeek In aDays
            ' DailyDays is keyed by the weekday's number, so Monday and Friday give the keys 1 and
            ' 5 that the wizard test expects.
            a.DailyDays.Add(dw, dw)
        Next
        ' The frequency is set before NextAlarm because setting RepeatFrequency recomputes
        ' NextAlarm from now, as ChangingTheRuleRestartsTheScheduleFromNow shows. In the other
        ' order, dFrom would be thrown away.
        a.RepeatFrequency = 2002
        a.NextAlarm = dFrom
        ' SetNextAlarm searches from the time already in NextAlarm, so dFrom is the starting
        ' point. A time that already fits the rule is kept.
        a.SetNextAlarm()
        Return a
    End Function

    <Fact>
    Public Sub WizardSavesADailyAlarmOnTheNoteAndCancelKeepsTheOldOne()
        ' Each OnDialog handler is registered before the action that opens its dialog. For the
        ' first wizard that action is the click on picAlarm, for the nested sound picker it is the
        ' click on lbSelectSound, and for the later wizards it is mnuCA_Reschedule.
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   OnDialog(Of wizAlarm)(Sub(w)
                                             Click(w.picOnOff)
                                             Click(w.picRepeat)
                                             Click(w.picDaily)
                                             Click(w.picD_Mo)
                                             Click(w.picD_Fr)
                                             ' Only the time of day is used: 7:15 today becomes
                                             ' 7:15 on the next Monday or Friday.
                                             w.dtpDHour.Value = Today.AddHours(7).AddMinutes(15)
                                             OnDialog(Of picSound)(Sub(p)
                                                                       ' picSound05 selects Siren.mp3, which is stored by
                                                                       ' file name alone.
                                                                       Click(p.picSound05)
                                                                       Click(p.picSave)
                                                                   End Sub)
                                             Click(w.lbSelectSound)
                                             Click(w.picSave)
                                         End Sub)
                   Mouse(f.picAlarm, "MouseClick", New Point(2, 2))
                   Dim a As clsAlarm = f.Note.Alarm
                   Assert.True(a.IsON AndAlso a.Repeat)
                   Assert.True(a.PlaySound)
                   Assert.Equal("Siren.mp3", a.SoundFile)
                   Assert.Equal(2002, a.RepeatFrequency)
                   ' These are Monday and Friday as DayOfWeek numbers.
                   Assert.Equal({1, 5}, a.DailyDays.Keys.OrderBy(Function(k) k))
                   Assert.True(a.NextAlarm > Now)
                   Assert.Contains(a.NextAlarm.DayOfWeek, {DayOfWeek.Monday, DayOfWeek.Friday})
                   Assert.Equal(New TimeSpan(7, 15, 0), a.NextAlarm.TimeOfDay)

                   ' Turning the alarm off and then pressing Cancel must leave the note's alarm on
                   ' and at the same time.
                   OnDialog(Of wizAlarm)(Sub(w)
                                             Click(w.picOnOff)
                                             Click(w.picCancel)
                                         End Sub)
                   f.mnuCA_Reschedule.PerformClick()
                   Assert.True(f.Note.Alarm.IsON)
                   Assert.Equal(a.NextAlarm, f.Note.Alarm.NextAlarm)

                   ' A one-off alarm two days ahead at 20:00 goes through Save with no changes and
                   ' keeps its time, so saving does not move a non-repeating alarm.
                   Dim dOnce As Date = Today.AddDays(2).AddHours(20)
                   f.Note.Alarm = New clsAlarm With {.IsON = True, .NextAlarm = dOnce}
                   OnDialog(Of wizAlarm)(Sub(w) Click(w.picSave))
                   f.mnuCA_Reschedule.PerformClick()
                   Assert.Equal(dOnce, f.Note.Alarm.NextAlarm)
                   Dim aHours As Integer() = Nothing
                   OnDialog(Of wizAlarm)(Sub(w)
                                             Click(w.picRepeat)
                                             Click(w.picHourly)
                                             ' The start hour 12 is set after the end hour 10.
                                             ' Afterwards the wizard's alarm reads start 9 and end
                                             ' 10, so the inverted start is not stored as entered.
                                             ' Cancel then keeps this from reaching the note.
                                             w.dtpHStartHour.Value = Today.AddHours(12)
                                             w.dtpHEndHour.Value = Today.AddHours(10)
                                             aHours = {w.oAlarm.HourlyStartTime.Hour, w.oAlarm.HourlyEndTime.Hour}
                                             Click(w.picCancel)
                                         End Sub)
                   f.mnuCA_Reschedule.PerformClick()
                   Assert.Equal({9, 10}, aHours)
               End Sub)
    End Sub

    <Fact>
    Public Sub DailyRepeatWithNoWeekdaysIsSavedSwitchedOff()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   OnDialog(Of wizAlarm)(Sub(w)
                                             ' Daily repeat is chosen but no weekday is ticked.
                                             ' The saved alarm comes back switched off, yet it
                                             ' keeps frequency 2002. After the click on picSound,
                                             ' PlaySound is false.
                                             Click(w.picOnOff)
                                             Click(w.picRepeat)
                                             Click(w.picDaily)
                                             Click(w.picSound)
                                             Click(w.picSave)
                                         End Sub)
                   Mouse(f.picAlarm, "MouseClick", New Point(2, 2))
                   Assert.False(f.Note.Alarm.PlaySound)
                   Assert.False(f.Note.Alarm.IsON)
                   Assert.Equal(2002, f.Note.Alarm.RepeatFrequency)
               End Sub)
    End Sub

    <Fact>
    Public Sub DueAlarmOpensTheNoteOnTopFlashesAndPlaysAndTheClockMenuAnswersIt()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   ' An empty file is enough, since only the player's state and source path are
                   ' checked. The file is deleted at the end.
                   Dim sSound As String = d.ApplicationDataPath & "\Rooster.mp3"
                   IO.File.WriteAllText(sSound, "")
                   f.txNoteRT.Text = "wake up"
                   ' TopMost is cleared first, so the later check shows that the alarm itself
                   ' raises the note to the top.
                   f.Note.TopMost = False
                   ' The alarm fell due a minute ago, so SoundAlarm starts the player at once.
                   f.Note.Alarm = New clsAlarm With {.IsON = True, .NextAlarm = Now.AddMinutes(-1), .SoundFile = "Rooster.mp3"}
                   f.SoundAlarm()
                   Assert.True(d.MediaPlayer.IsPlaying)
                   ' Muting and then closing removes the form from NoteGUIs, while the note's
                   ' alarm stays on and due.
                   f.mnuCA_Mute.PerformClick()
                   f.mnuCCloseCurrent.PerformClick()
                   Assert.False(d.NoteGUIs.ContainsKey(0))
                   ' The master timer's handler is called directly instead of waiting for the
                   ' timer. It finds the due alarm, opens a new form for note 0, and starts both
                   ' the flashing and the sound again.
                   Hidden.Call(d, "tmrAlarmMaster_Tick", d.tmrAlarmMaster, EventArgs.Empty)
                   Dim g As fNote = d.NoteGUIs(0)
                   Assert.True(g.Visible AndAlso g.TopMost)
                   Assert.True(g.tmrAlarm.Enabled)
                   Assert.True(d.MediaPlayer.IsPlaying)
                   Assert.EndsWith("Rooster.mp3", d.MediaPlayer.Source.LocalPath)
                   Assert.True(g.bMutable)
                   ' One flash tick is enough to put an image on lbHead.
                   Hidden.Call(g, "tmrAlarm_Tick", g.tmrAlarm, EventArgs.Empty)
                   Assert.NotNull(g.lbHead.Image)

                   ' The Opening handler decides which items are enabled. Skip stays disabled for
                   ' this alarm, which was made without Repeat, and is used only after a repeating
                   ' alarm is set.
                   Raise.Event(g.mnuCAlarm, "Opening", New ComponentModel.CancelEventArgs())
                   Assert.True(g.mnuCA_Snooze.Enabled AndAlso g.mnuCA_Mute.Enabled AndAlso g.mnuCA_Cancel.Enabled)
                   Assert.False(g.mnuCA_Skip.Enabled)
                   g.mnuCA_Mute.PerformClick()
                   Assert.False(d.MediaPlayer.IsPlaying)
                   ' Snooze moves the alarm about five minutes ahead and stops the flashing. The
                   ' next master tick finds it not yet due and leaves the flash timer off.
                   g.mnuCA_Snooze.PerformClick()
                   Assert.InRange(g.Note.Alarm.NextAlarm, Now.AddMinutes(4.9), Now.AddMinutes(5.1))
                   Assert.False(g.tmrAlarm.Enabled)
                   Hidden.Call(d, "tmrAlarmMaster_Tick", d.tmrAlarmMaster, EventArgs.Empty)
                   Assert.False(g.tmrAlarm.Enabled)
                   g.mnuCA_Cancel.PerformClick()
                   Assert.False(g.Note.Alarm.IsON)

                   ' Only Tuesday is chosen, so skipping the scheduled Tuesday 9:30 lands exactly
                   ' seven days later.
                   g.Note.Alarm = Daily(Now.AddMinutes(-1), DayOfWeek.Tuesday)
                   Dim dDue As Date = g.Note.Alarm.NextAlarm
                   Raise.Event(g.mnuCAlarm, "Opening", New ComponentModel.CancelEventArgs())
                   g.mnuCA_Skip.PerformClick()
                   Assert.Equal(dDue.AddDays(7), g.Note.Alarm.NextAlarm)
                   IO.File.Delete(sSound)
               End Sub)
    End Sub

    <Fact>
    Public Sub SoundPickerSelectsABuiltInOrCustomSoundAndPreviewsIt()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Dim sSound As String = d.ApplicationDataPath & "\Siren.mp3"
                   IO.File.WriteAllText(sSound, "")
                   Dim sCustom As String = IO.Path.Combine(IO.Path.GetTempPath, "mine.mp3")
                   IO.File.WriteAllText(sCustom, "")
                   Dim p As New picSound With {.oAlarm = New clsAlarm With {.IsON = True}}
                   p.Show()
                   Click(p.picSound05)
                   Assert.Equal("Siren.mp3", p.oAlarm.SoundFile)
                   ' mElement is private, so it is read through reflection to check what the
                   ' picker plays.
                   Dim m As System.Windows.Controls.MediaElement = CType(p.GetType.GetField("mElement", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(p), System.Windows.Controls.MediaElement)
                   ' picPlay05 toggles: the first click plays Siren.mp3, the second stops it, and
                   ' the third plays it again.
                   Click(p.picPlay05)
                   Assert.True(m.IsPlaying)
                   Assert.EndsWith("Siren.mp3", m.Source.LocalPath)
                   Click(p.picPlay05)
                   Assert.False(m.IsPlaying)
                   Click(p.picPlay05)
                   Assert.True(m.IsPlaying)
                   ' LastCutomSource holds the custom file, and picCustom then selects it. Unlike
                   ' a built-in sound, SoundFile then holds the full path rather than the bare
                   ' name.
                   p.oAlarm.LastCutomSource = sCustom
                   Click(p.picCustom)
                   Assert.Equal(sCustom, p.oAlarm.SoundFile)
                   Click(p.picPlayCustom)
                   Assert.Equal(sCustom, m.Source.LocalPath)
                   Click(p.picSave)
                   Assert.Equal(DialogResult.OK, p.DialogResult)
                   IO.File.Delete(sSound)
                   IO.File.Delete(sCustom)
               End Sub)
    End Sub

    <Fact>
    Public Sub HourlyRunsWithinItsWindow()
        ' This is an hourly alarm at 15 past the hour, within a window from 9:00 to 11:00.
        Dim a As New clsAlarm With {.IsON = True, .Repeat = True, .RepeatFrequency = 2001,
            .HourlyMinutesPast = 15, .HourlyStartTime = New Date(2000, 1, 1, 9, 0, 0), .HourlyEndTime = New Date(2000, 1, 1, 11, 0, 0)}
        ' From 10:50 the next slot is 11:15 the same day, so the end hour still fires at quarter
        ' past. One minute after that the window is over, and the next slot is 9:15 the following
        ' day.
        a.NextAlarm = New Date(2026, 3, 2, 10, 50, 0)
        a.SetNextAlarm()
        Assert.Equal(New Date(2026, 3, 2, 11, 15, 0), a.NextAlarm)
        a.NextAlarm = a.NextAlarm.AddMinutes(1)
        a.SetNextAlarm()
        Assert.Equal(New Date(2026, 3, 3, 9, 15, 0), a.NextAlarm)
    End Sub

    <Fact>
    Public Sub DailyFindsTheNextChosenWeekdayAcrossTheWeekEnd()
        ' 2026-03-06 is a Friday
        Dim a As clsAlarm = Daily(New Date(2026, 3, 6, 10, 0, 0), DayOfWeek.Monday, DayOfWeek.Friday)
        ' From Friday 10:00, Friday's 9:30 has passed, so the next chosen day is Monday, three
        ' days on, at 9:30.
        Assert.Equal(New Date(2026, 3, 9, 9, 30, 0), a.NextAlarm)
        ' a daily time that fits the rule is kept: choosing it in the wizard does not skip it
        a = Daily(New Date(2026, 3, 6, 9, 30, 0), DayOfWeek.Friday)
        Assert.Equal(New Date(2026, 3, 6, 9, 30, 0), a.NextAlarm)
    End Sub

    <Fact>
    Public Sub ChangingTheRuleRestartsTheScheduleFromNow()
        Dim a As New clsAlarm With {.IsON = True, .Repeat = True, .HourlyMinutesPast = 20,
            .HourlyStartTime = New Date(2000, 1, 1, 0, 0, 0), .HourlyEndTime = New Date(2000, 1, 1, 23, 0, 0)}
        Dim dNow As Date = Now
        ' NextAlarm is set two days out, and the frequency change then replaces it with the next
        ' slot at 20 past the hour from now. That slot is always within an hour, because the
        ' window runs from 0:00 to 23:00.
        a.NextAlarm = dNow.AddDays(2)
        a.RepeatFrequency = 2001
        Assert.InRange(a.NextAlarm, dNow, dNow.AddHours(1))
        Assert.Equal(20, a.NextAlarm.Minute)
    End Sub

    <Fact>
    Public Sub MonthlyUsesTheLastDayOfShortMonths()
        Dim a As New clsAlarm With {.IsON = True, .Repeat = True, .RepeatFrequency = 2003,
            .MonthlyDayOfMonth = 31, .MonthlyAlarmTime = New Date(2000, 1, 1, 8, 0, 0)}
        ' From noon on the 31st, that day's 8:00 has passed. The next month has only 28 days, so
        ' day 31 falls on its last day at 8:00.
        a.NextAlarm = New Date(2026, 1, 31, 12, 0, 0)
        a.SetNextAlarm()
        Assert.Equal(New Date(2026, 2, 28, 8, 0, 0), a.NextAlarm)
        ' MonthlyDayString adds the suffixes shown: 31 reads "31th (or Last)", 22 reads "22nd" and
        ' 11 reads "11th".
        Assert.Equal("31th (or Last)", a.MonthlyDayString)
        a.MonthlyDayOfMonth = 22
        Assert.Equal("22nd", a.MonthlyDayString)
        a.MonthlyDayOfMonth = 11
        Assert.Equal("11th", a.MonthlyDayString)
    End Sub

    <Fact>
    Public Sub SkipMovesPastTheDueTimeAndNoRuleLeavesNextAlarm()
        Dim a As clsAlarm = Daily(New Date(2026, 3, 2, 9, 0, 0), DayOfWeek.Monday, DayOfWeek.Tuesday)
        Assert.Equal(New Date(2026, 3, 2, 9, 30, 0), a.NextAlarm)
        ' Skipping works by moving NextAlarm one minute past the due time before calling
        ' SetNextAlarm, which then finds Tuesday 9:30.
        a.NextAlarm = a.NextAlarm.AddMinutes(1)
        a.SetNextAlarm()
        Assert.Equal(New Date(2026, 3, 3, 9, 30, 0), a.NextAlarm)

        Dim dFixed As New Date(2026, 3, 2, 9, 0, 0)
        Dim b As New clsAlarm With {.IsON = True, .Repeat = True, .NextAlarm = dFixed}
        ' Under a valid rule, a frequency change restarts the schedule. Frequency 0 with Repeat
        ' on, or Repeat off with frequency 2001, leaves the fixed time untouched.
        b.RepeatFrequency = 0
        Assert.Equal(dFixed, b.NextAlarm)
        b.Repeat = False
        b.RepeatFrequency = 2001
        Assert.Equal(dFixed, b.NextAlarm)
    End Sub

    <Fact>
    Public Sub CloneIsIndependent()
        Dim a As clsAlarm = Daily(Now, DayOfWeek.Monday)
        ' Clone gives the copy its own DailyDays. Adding Tuesday to the clone leaves the original
        ' with one day, and turning the clone off leaves the original on.
        Dim c As clsAlarm = a.Clone
        c.DailyDays.Add(2, DayOfWeek.Tuesday)
        c.IsON = False
        Assert.Single(a.DailyDays)
        Assert.True(a.IsON)
        Assert.Equal(2002, c.RepeatFrequency)
    End Sub

End Class
