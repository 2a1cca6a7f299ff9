''' <summary>The rules of sNote that the note jobs rest on, and its saving through snDash.</summary>
Public Class ModelTests

    ''' <summary>
    ''' The eight note back colours in the order NextColor cycles through them; index 0 is also the
    ''' colour of a new sNote.
    ''' </summary>
    Private ReadOnly aOrder As Color() = {
        Color.FromArgb(255, 255, 255, 215), Color.FromArgb(255, 240, 240, 220),
        Color.FromArgb(255, 235, 250, 255), Color.FromArgb(255, 200, 255, 255),
        Color.FromArgb(255, 230, 245, 230), Color.FromArgb(255, 220, 255, 215),
        Color.FromArgb(255, 255, 240, 240), Color.FromArgb(255, 255, 240, 250)}

    ''' <summary>
    ''' Setting Content to the empty value a new note already has leaves UpdatedDate at 2020-01-01,
    ''' while real text moves UpdatedDate to about now.
    ''' </summary>
    <Fact>
    Public Sub AnEditMovesUpdatedDateAndTheSameTextDoesNot()
        Dim n As New sNote With {.UpdatedDate = New Date(2020, 1, 1)}
        n.Content = ""
        Assert.Equal(New Date(2020, 1, 1), n.UpdatedDate)
        n.Content = "text"
        Assert.True(n.UpdatedDate > Now.AddMinutes(-1))
    End Sub

    ''' <summary>
    ''' For each of the eight colours NextColor returns the following one, with Mod 8 wrapping i = 7
    ''' back to index 0, and BarColor is always darker than BackColor.
    ''' </summary>
    <Fact>
    Public Sub NextColorGoesRoundTheEight()
        Dim n As New sNote
        Assert.Equal(aOrder(0), n.BackColor)
        For i As Integer = 0 To 7
            n.BackColor = aOrder(i)
            Assert.Equal(aOrder((i + 1) Mod 8), n.NextColor)
            Assert.True(n.BarColor.GetBrightness < n.BackColor.GetBrightness)
        Next
    End Sub

    ''' <summary>
    ''' A note with no bar title shows "[ BLANK ]". A 200-character title is cut to under 50
    ''' characters for the menu and at most 100 for the form, while a short one is used unchanged.
    ''' For an 800 by 500 screen area MaxSize is 600 by 500.
    ''' </summary>
    <Fact>
    Public Sub TitlesComeFromTheBarTitle()
        Dim n As New sNote
        Assert.Equal("[ BLANK ]", n.MenuTitle)
        n.BarTitle = New String("a"c, 200)
        Assert.True(n.MenuTitle.Length < 50 AndAlso n.MenuTitle.StartsWith("aaaa"))
        Assert.True(n.FormTitle.Length <= 100)
        n.BarTitle = "Call Bob"
        Assert.Equal("Call Bob", n.MenuTitle)
        Assert.Equal("Call Bob", n.FormTitle)
        n.ScreenArea = New Rectangle(0, 0, 800, 500)
        Assert.Equal(New Size(600, 500), n.MaxSize)
    End Sub

    ''' <summary>
    ''' Saves one note through snDash's private SaveNotes and reads it back with ReadNotes, checking
    ''' that content, colour, font and alarm fields survive. A file holding an OtherNote must then
    ''' read back empty after an OK message box, and the test removes both the notes file and the
    ''' ".bad" file beside it.
    ''' </summary>
    <Fact>
    Public Sub NotesSavedAndReadBackKeepContentColourFontAndAlarm()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Dim n As New sNote With {.Content = "saved", .BackColor = aOrder(5), .Font = New Font(FontFamily.GenericSerif, 12, FontStyle.Bold)}
                   n.Alarm.IsON = True
                   n.Alarm.Repeat = True
                   ' DailyDays is keyed by an integer; the note read back must have Wednesday
                   ' under key 3.
                   n.Alarm.DailyDays.Add(3, DayOfWeek.Wednesday)
                   n.Alarm.RepeatFrequency = 2002
                   Dim sPath As String = IO.Path.Combine(IO.Path.GetTempPath, "sNotesTest.bin")
                   Assert.True(CBool(Hidden.Call(d, "SaveNotes", New SortedDictionary(Of Integer, sNote) From {{0, n}}, sPath)))
                   Dim r As sNote = CType(Hidden.Call(d, "ReadNotes", sPath), SortedDictionary(Of Integer, sNote))(0)
                   Assert.Equal("saved", r.Content)
                   Assert.Equal(aOrder(5), r.BackColor)
                   Assert.Equal(n.Font, r.Font)
                   Assert.True(r.Alarm.IsON)
                   Assert.Equal(2002, r.Alarm.RepeatFrequency)
                   Assert.Equal(n.Alarm.NextAlarm, r.Alarm.NextAlarm)
                   Assert.Equal(DayOfWeek.Wednesday, r.Alarm.DailyDays(3))
                   ' OtherNote is declared in the tests, so ReadNotes must not build it from the
                   ' file.
                   Hidden.Call(d, "SaveNotes", New SortedDictionary(Of Integer, sNote) From {{0, New OtherNote}}, sPath)
                   ' The OK answer is set up before ReadNotes, which returns an empty dictionary
                   ' for this file.
                   OnMessageBox("OK")
                   Assert.Empty(CType(Hidden.Call(d, "ReadNotes", sPath), SortedDictionary(Of Integer, sNote)))
                   IO.File.Delete(sPath)
                   IO.File.Delete(sPath & ".bad")
               End Sub)
    End Sub

    ''' <summary>A type from outside the program, which the notes file must not make.</summary>
    <Serializable>
    Public Class OtherNote
        Inherits sNote
    End Class

End Class
