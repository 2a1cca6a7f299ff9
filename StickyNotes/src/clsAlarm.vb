''' <summary>
''' A note's alarm: a one-off time, or a repeat hourly, daily or monthly. NextAlarm is the time it is
''' next due. It is saved inside sNote, so it is serializable.
''' </summary>
<Serializable()>
Public Class clsAlarm

    Friend Const FREQ_HOURLY As Integer = 2001
    Friend Const FREQ_DAILY As Integer = 2002
    Friend Const FREQ_MONTHLY As Integer = 2003

    Public Property IsON As Boolean
    Public Property Repeat As Boolean
    Public Property NextAlarm As Date = Now
    Public Property PlaySound As Boolean = True
    Public Property SoundFile As String = ""
    Public Property LastCutomSource As String = ""

    Public Property HourlyMinutesPast As Integer
    Public Property HourlyStartTime As Date = Today.AddHours(8)
    Public Property HourlyEndTime As Date = Today.AddHours(17)
    ''' <summary>Key: the DayOfWeek number (Sunday 0 ... Saturday 6); value: that DayOfWeek.</summary>
    Public Property DailyDays As Dictionary(Of Integer, DayOfWeek) = New Dictionary(Of Integer, DayOfWeek)
    Public Property DailyAlarmTime As Date = Today.AddHours(9)
    Public Property MonthlyDayOfMonth As Integer = 1
    Public Property MonthlyAlarmTime As Date = Today.AddHours(9)

    Private iRepeatFrequency As Integer

    ''' <summary>
    ''' 0 none chosen yet, 2001 hourly, 2002 daily, 2003 monthly. Every set restarts the schedule
    ''' from now: NextAlarm becomes the first time of the rule at or after now.
    ''' </summary>
    Public Property RepeatFrequency As Integer
        Get
            Return iRepeatFrequency
        End Get
        Set(ByVal value As Integer)
            iRepeatFrequency = value
            SetNextAlarm(Now)
        End Set
    End Property

    ''' <summary>The wizard's list text for MonthlyDayOfMonth, as in cmbM_Days.</summary>
    Public ReadOnly Property MonthlyDayString As String
        Get
            Dim iDay As Integer = MonthlyDayOfMonth
            If iDay >= 29 Then Return iDay.ToString & "th (or Last)"
            Select Case iDay Mod 10
                Case 1 : If iDay <> 11 Then Return iDay.ToString & "st"
                Case 2 : If iDay <> 12 Then Return iDay.ToString & "nd"
                Case 3 : If iDay <> 13 Then Return iDay.ToString & "rd"
            End Select
            Return iDay.ToString & "th"
        End Get
    End Property

    ''' <summary>
    ''' Moves NextAlarm to the first time the repeat rule gives from the NextAlarm it holds on (a
    ''' time that fits the rule stays).
    ''' </summary>
    Public Sub SetNextAlarm()
        SetNextAlarm(NextAlarm)
    End Sub

    ''' <summary>
    ''' Moves NextAlarm to the first time the repeat rule gives at or after dFrom. Without repeat,
    ''' with no frequency or with no weekday for a daily repeat, NextAlarm stays as it is.
    ''' </summary>
    Private Sub SetNextAlarm(ByVal dFrom As Date)
        If Not Repeat Then Return
        Select Case iRepeatFrequency
            Case FREQ_HOURLY
                Dim iStart As Integer = HourlyStartTime.Hour, iEnd As Integer = HourlyEndTime.Hour
                Dim dHour As Date = dFrom.Date.AddHours(dFrom.Hour)
                For i As Integer = 0 To 48
                    Dim d As Date = dHour.AddHours(i).AddMinutes(HourlyMinutesPast)
                    Dim bInWindow As Boolean = If(iStart <= iEnd, d.Hour >= iStart AndAlso d.Hour <= iEnd, d.Hour >= iStart OrElse d.Hour <= iEnd)
                    If d >= dFrom AndAlso bInWindow Then NextAlarm = d : Return
                Next
            Case FREQ_DAILY
                For i As Integer = 0 To 7
                    Dim d As Date = dFrom.Date.AddDays(i).AddHours(DailyAlarmTime.Hour).AddMinutes(DailyAlarmTime.Minute)
                    If d >= dFrom AndAlso DailyDays.ContainsKey(d.DayOfWeek) Then NextAlarm = d : Return
                Next
            Case FREQ_MONTHLY
                Dim dMonth As New Date(dFrom.Year, dFrom.Month, 1)
                For i As Integer = 0 To 12
                    Dim m As Date = dMonth.AddMonths(i)
                    Dim iDay As Integer = Math.Min(MonthlyDayOfMonth, Date.DaysInMonth(m.Year, m.Month))
                    Dim d As Date = m.AddDays(iDay - 1).AddHours(MonthlyAlarmTime.Hour).AddMinutes(MonthlyAlarmTime.Minute)
                    If d >= dFrom Then NextAlarm = d : Return
                Next
        End Select
    End Sub

    ''' <summary>A deep copy: the copy's weekdays are its own.</summary>
    Public Function Clone() As clsAlarm
        Dim c As clsAlarm = DirectCast(Me.MemberwiseClone, clsAlarm)
        c.DailyDays = New Dictionary(Of Integer, DayOfWeek)(DailyDays)
        Return c
    End Function

End Class
