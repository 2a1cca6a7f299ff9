''' <summary>
''' One sticky note: its text, window state, colours, font and alarm. snDash keeps the notes and
''' saves them with BinaryFormatter, so everything in it is serializable.
''' </summary>
<Serializable()>
Public Class sNote

    ''' <summary>The eight note colours in dlgFontColor's order: yellow, blue, green and pink, two of each.</summary>
    Private Shared ReadOnly aColors As Color() = {
        Color.FromArgb(255, 255, 255, 215), Color.FromArgb(255, 240, 240, 220),
        Color.FromArgb(255, 235, 250, 255), Color.FromArgb(255, 200, 255, 255),
        Color.FromArgb(255, 230, 245, 230), Color.FromArgb(255, 220, 255, 215),
        Color.FromArgb(255, 255, 240, 240), Color.FromArgb(255, 255, 240, 250)}

    Private sContent As String = ""

    ''' <summary>Setting another text moves UpdatedDate to now.</summary>
    Public Property Content As String
        Get
            Return sContent
        End Get
        Set(ByVal value As String)
            If value <> sContent Then UpdatedDate = Now
            sContent = value
        End Set
    End Property

    ''' <summary>The first line of the text, shown on the title bar.</summary>
    Public Property BarTitle As String = ""
    Public Property CreationDate As Date = Now
    Public Property UpdatedDate As Date = Now
    Public Property Location As Point
    Public Property Size As Size = New Size(300, 150)
    Public Property ScreenArea As Rectangle = Screen.PrimaryScreen.WorkingArea
    Public Property CursorPosition As Integer
    Public Property RolledUp As Boolean
    Public Property AutoSize As Boolean = True
    Public Property WordWrap As Boolean = True
    Public Property TopMost As Boolean
    Public Property Hidden As Boolean
    Public Property ShowTips As Boolean = True
    Public Property RunAtStartup As Boolean
    Public Property BackColor As Color = aColors(0)
    Public Property Font As Font = New Font("Microsoft Sans Serif", 9.75!)
    Public Property Alarm As clsAlarm = New clsAlarm

    ''' <summary>The window caption.</summary>
    Public ReadOnly Property FormTitle As String
        Get
            Return Shorten(BarTitle, 100)
        End Get
    End Property

    ''' <summary>The note's name in menus: short, and "[ BLANK ]" for a note without a title.</summary>
    Public ReadOnly Property MenuTitle As String
        Get
            If BarTitle.Trim.Length = 0 Then Return "[ BLANK ]"
            Return Shorten(BarTitle.Trim, 40)
        End Get
    End Property

    ''' <summary>The colour of the title bar, buttons and status bar: a darker shade of BackColor.</summary>
    Public ReadOnly Property BarColor As Color
        Get
            Return Color.FromArgb(255, CInt(BackColor.R * 0.85), CInt(BackColor.G * 0.85), CInt(BackColor.B * 0.85))
        End Get
    End Property

    ''' <summary>The colour after BackColor in the order of eight, round again after the last.</summary>
    Public ReadOnly Property NextColor As Color
        Get
            Dim i As Integer = Array.FindIndex(aColors, Function(c) c.ToArgb = BackColor.ToArgb)
            Return aColors((i + 1) Mod aColors.Length)
        End Get
    End Property

    ''' <summary>The largest size auto-size may give the window: 600 x 600 within ScreenArea.</summary>
    Public ReadOnly Property MaxSize As Size
        Get
            Return New Size(Math.Min(600, ScreenArea.Width), Math.Min(600, ScreenArea.Height))
        End Get
    End Property

    Private Shared Function Shorten(ByVal sText As String, ByVal iMax As Integer) As String
        If sText.Length <= iMax Then Return sText
        Return sText.Substring(0, iMax - 3) & "..."
    End Function

End Class
