Imports System.ComponentModel

''' <summary>The note jobs, through the windows snDash opens and the handlers they have.</summary>
Public Class NoteTests

    ''' <summary>
    ''' Raises the KeyPress event of the note's text box with character code c, so the form's
    ''' handler runs as if that key were typed.
    ''' </summary>
    Private Shared Sub KeyPress(ByVal f As fNote, ByVal c As Integer)
        Raise.Event(f.txNoteRT, "KeyPress", New KeyPressEventArgs(ChrW(c)))
    End Sub

    ''' <summary>
    ''' Changing the text does several things: it sets the header to the first line, sets the
    ''' caption to FormTitle, copies the text to Content, moves UpdatedDate and sizes the window
    ''' between its minimum and MaxSize. Clearing the text brings back "[ BLANK ]" and the minimum
    ''' size.
    ''' </summary>
    <Fact>
    Public Sub WritingUpdatesTitleStatusAndSize()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim dBefore As Date = f.Note.UpdatedDate
                   ' The pause leaves room for UpdatedDate to be strictly later than dBefore.
                   Threading.Thread.Sleep(20)
                   f.txNoteRT.Text = "Shopping list for the whole week and the weekend too" & vbLf & "milk"
                   ' Only the text before the line feed shows in the header.
                   Assert.Equal("Shopping list for the whole week and the weekend too", f.lbHead.Text)
                   Assert.Equal(f.Note.FormTitle, f.Text)
                   Assert.Equal(f.txNoteRT.Text, f.Note.Content)
                   Assert.True(f.Note.UpdatedDate > dBefore)
                   Assert.StartsWith("Created: ", f.lbStatus.Text)
                   Assert.True(f.Width > f.MinimumSize.Width AndAlso f.Width <= f.Note.MaxSize.Width)
                   f.txNoteRT.Text = ""
                   Assert.Equal("[ BLANK ]", f.lbHead.Text)
                   Assert.Equal(f.MinimumSize, f.Size)
               End Sub)
    End Sub

    ''' <summary>
    ''' Ctrl+B, Ctrl+E, Ctrl+R, Ctrl+T and Ctrl+S arrive as codes 2, 5, 18, 20 and 19; each inserts
    ''' one special character at the caret. Tab (9) inserts four spaces, and code 1, Ctrl+A, selects
    ''' everything.
    ''' </summary>
    <Fact>
    Public Sub KeysInsertSpecialCharactersSpacesAndSelectAll()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   ' The two arrays are paired by index: key code aKeys(i) must produce
                   ' Chr(aChars(i)).
                   Dim aKeys As Integer() = {2, 5, 18, 20, 19}
                   Dim aChars As Integer() = {149, 133, 174, 153, 128}
                   For i As Integer = 0 To aKeys.Length - 1
                       f.txNoteRT.Text = "ab"
                       f.txNoteRT.SelectionStart = 1
                       KeyPress(f, aKeys(i))
                       Assert.Equal("a" & Chr(aChars(i)) & "b", f.txNoteRT.Text)
                       ' With "ab" and the caret at 1, the insert gives three characters and
                       ' leaves the caret at 2, right after the new one.
                       Assert.Equal(2, f.txNoteRT.SelectionStart)
                   Next
                   f.txNoteRT.Text = "ab"
                   f.txNoteRT.SelectionStart = 1
                   KeyPress(f, 9)
                   ' Tab becomes four spaces, so the caret moves from 1 to 5.
                   Assert.Equal("a    b", f.txNoteRT.Text)
                   Assert.Equal(5, f.txNoteRT.SelectionStart)
                   KeyPress(f, 1)
                   Assert.Equal(0, f.txNoteRT.SelectionStart)
                   ' The text is six characters long, so a full selection covers at least six.
                   Assert.True(f.txNoteRT.SelectionLength >= 6)
               End Sub)
    End Sub

    ''' <summary>
    ''' Walks the text box menu in sequence, each step relying on the text and clipboard left by the
    ''' one before. The steps are cut and paste of "two", copy and delete of "one", undo, delete
    ''' line, select all, copy all, cut all, delete all, and an item that inserts Chr(169).
    ''' </summary>
    <Fact>
    Public Sub TextMenuEditsTheNote()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim t As RichTextBox = f.txNoteRT
                   t.Text = "one" & vbLf & "two" & vbLf & "three"
                   ' Offset 4 is just past the first line feed, so the three selected characters
                   ' are "two".
                   t.Select(4, 3)
                   f.mnuCBoxCut.PerformClick()
                   Assert.Equal("one" & vbLf & vbLf & "three", t.Text)
                   f.mnuCBoxPaste.PerformClick()
                   Assert.Equal("one" & vbLf & "two" & vbLf & "three", t.Text)
                   t.Select(0, 3)
                   f.mnuCBoxCopy.PerformClick()
                   Assert.Equal("one", Clipboard.GetText())
                   ' DeleteText removes only the selection, "one", and leaves the leading line
                   ' feed.
                   f.mnuCBoxDeleteText.PerformClick()
                   Assert.Equal(vbLf & "two" & vbLf & "three", t.Text)
                   ' Undo reverses this delete only; the earlier cut and paste stay as they were.
                   f.mnuCBoxUndo.PerformClick()
                   Assert.Equal("one" & vbLf & "two" & vbLf & "three", t.Text)
                   ' The caret at 5 sits inside "two", so DeleteLine removes that line together
                   ' with its line feed.
                   t.Select(5, 0)
                   f.mnuCBoxDeleteLine.PerformClick()
                   Assert.Equal("one" & vbLf & "three", t.Text)
                   t.Select(2, 0)
                   f.mnuCBoxSelectAll.PerformClick()
                   Assert.True(t.SelectionStart = 0 AndAlso t.SelectionLength >= t.Text.Length)
                   f.mnuCBoxCopyAll.PerformClick()
                   Assert.Equal(t.Text, Clipboard.GetText())
                   f.mnuCBoxCutAll.PerformClick()
                   Assert.Equal("", t.Text)
                   ' Cut all leaves the whole former text on the clipboard.
                   Assert.Equal("one" & vbLf & "three", Clipboard.GetText())
                   t.Text = "x"
                   f.mnuCBoxDeleteAllText.PerformClick()
                   Assert.Equal("", t.Text)
                   f.mnuC_SC169.PerformClick()
                   Assert.Equal(Chr(169), t.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Called through Hidden.Call, GetLinesWBounds splits "ab", LF, "cd" into two entries. The
    ''' first keeps its line feed and spans 0 to 3, the second spans 3 to 5, so EndIDX is exclusive
    ''' and equals the next StartIDX. An empty text still yields one entry.
    ''' </summary>
    <Fact>
    Public Sub DeleteLineTakesTheLineUnderTheCaret()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim t As RichTextBox = f.txNoteRT
                   t.Text = "ab" & vbLf & "cd"
                   Dim lines = CType(Hidden.Call(f, "GetLinesWBounds"), SortedDictionary(Of Integer, LineBounds))
                   Assert.Equal({"ab" & vbLf, "cd"}, lines.Values.Select(Function(l) l.LineText))
                   Assert.Equal({0, 3}, lines.Values.Select(Function(l) l.StartIDX))
                   Assert.Equal({3, 5}, lines.Values.Select(Function(l) l.EndIDX))
                   ' a caret just after a line feed belongs to the next line
                   t.Select(3, 0)
                   f.mnuCBoxDeleteLine.PerformClick()
                   ' Only "cd" is removed; the line feed before it belongs to the first line.
                   Assert.Equal("ab" & vbLf, t.Text)
                   t.Text = ""
                   Assert.Single(CType(Hidden.Call(f, "GetLinesWBounds"), SortedDictionary(Of Integer, LineBounds)))
               End Sub)
    End Sub

    ''' <summary>
    ''' Drags the note by lbHead. In mid-screen the header follows the cursor minus the grab offset.
    ''' Dropping within a few pixels of the right edge snaps the note to the right half of the
    ''' working area at full height and turns AutoSize off. A double click on the header then turns
    ''' AutoSize and WordWrap back on and leaves the note unrolled.
    ''' </summary>
    <Fact>
    Public Sub TitleBarDropOnRightEdgeSnapsAndDoubleClickRestoresAutoSize()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
                   Dim pGrab As New Point(40, 10)
                   ' The real cursor is placed at the same screen point the event reports, so both
                   ' agree whichever one the handler reads.
                   Cursor.Position = f.lbHead.PointToScreen(pGrab)
                   Mouse(f.lbHead, "MouseDown", pGrab)
                   Dim pMid As New Point(wa.X + 200, wa.Y + 300)
                   Cursor.Position = pMid
                   Mouse(f.lbHead, "MouseMove", f.lbHead.PointToClient(pMid))
                   ' Worked example: grabbing at (40, 10) and moving to working-area offset (200,
                   ' 300) puts the header's top-left at (160, 290) relative to the working area.
                   Assert.Equal(New Point(200 - 40, 300 - 10) + New Size(wa.X, wa.Y), f.Location + New Size(f.lbHead.Left, f.lbHead.Top))
                   Dim pEdge As New Point(wa.Right - 5, wa.Y + wa.Height \ 2)
                   Cursor.Position = pEdge
                   Mouse(f.lbHead, "MouseMove", f.lbHead.PointToClient(pEdge))
                   Mouse(f.lbHead, "MouseUp", f.lbHead.PointToClient(pEdge))
                   ' Right-edge drop: x becomes the middle of the working area and y its top, and
                   ' the size is half its width by its full height.
                   Assert.Equal(New Point(wa.X + wa.Width \ 2, wa.Y), f.Location)
                   Assert.Equal(New Size(wa.Width \ 2, wa.Height), f.Note.Size)
                   Assert.False(f.Note.AutoSize)
                   f.Note.WordWrap = False
                   Raise.Event(f.lbHead, "DoubleClick", EventArgs.Empty)
                   Assert.True(f.Note.AutoSize AndAlso f.Note.WordWrap AndAlso Not f.Note.RolledUp)
               End Sub)
    End Sub

    ''' <summary>
    ''' A left-edge drop snaps to the left half at full height. A top or bottom drop keeps the width
    ''' the test set, 320 and then 330, stretches the height to the working area and puts the top at
    ''' the area's top.
    ''' </summary>
    <Fact>
    Public Sub TitleBarDropOnLeftTopOrBottomEdgeSnaps()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
                   ' Drop sends no MouseMove between press and release, so the snap is decided
                   ' from the MouseUp alone.
                   Dim Drop = Sub(p As Point)
                                  Dim pGrab As New Point(40, 10)
                                  Cursor.Position = f.lbHead.PointToScreen(pGrab)
                                  Mouse(f.lbHead, "MouseDown", pGrab)
                                  Cursor.Position = p
                                  Mouse(f.lbHead, "MouseUp", f.lbHead.PointToClient(p))
                              End Sub
                   Drop(New Point(wa.X + 5, wa.Y + wa.Height \ 2))
                   Assert.Equal(New Point(wa.X, wa.Y), f.Location)
                   Assert.Equal(New Size(wa.Width \ 2, wa.Height), f.Note.Size)
                   ' A distinct width before each drop shows that top and bottom snaps keep the
                   ' current width.
                   f.Note.Size = New Size(320, 200)
                   Drop(New Point(wa.X + wa.Width \ 2, wa.Bottom - 5))
                   Assert.Equal(New Size(320, wa.Height), f.Note.Size)
                   Assert.Equal(wa.Y, f.Top)
                   f.Note.Size = New Size(330, 200)
                   Drop(New Point(wa.X + wa.Width \ 2, wa.Y + 5))
                   Assert.Equal(New Size(330, wa.Height), f.Note.Size)
               End Sub)
    End Sub

    ''' <summary>
    ''' Dragging picSize by (60, 40) grows the window by exactly that and turns AutoSize off, and a
    ''' MouseMove after MouseUp has no effect. A second press released near the right edge gives the
    ''' same right-half snap as a title-bar drop.
    ''' </summary>
    <Fact>
    Public Sub CornerGripResizesAndSnapsToTheRightEdge()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
                   ' Away from the edges, the first 60 by 40 drag stays a plain resize.
                   f.Location = New Point(wa.X + 100, wa.Y + 100)
                   Dim szStart As Size = f.Size
                   Dim p0 As Point = f.picSize.PointToScreen(New Point(5, 5))
                   Cursor.Position = p0
                   Mouse(f.picSize, "MouseDown", New Point(5, 5))
                   Cursor.Position = p0 + New Size(60, 40)
                   Mouse(f.picSize, "MouseMove", New Point(65, 45))
                   Mouse(f.picSize, "MouseUp", New Point(65, 45))
                   Assert.Equal(szStart + New Size(60, 40), f.Size)
                   Assert.False(f.Note.AutoSize)
                   Mouse(f.picSize, "MouseMove", New Point(200, 200))
                   Assert.Equal(szStart + New Size(60, 40), f.Size)

                   Cursor.Position = f.picSize.PointToScreen(New Point(5, 5))
                   Mouse(f.picSize, "MouseDown", New Point(5, 5))
                   Cursor.Position = New Point(wa.Right - 5, wa.Y + wa.Height \ 2)
                   ' The MouseUp point is (0, 0) here; the expected snap follows the real cursor
                   ' at the right edge.
                   Mouse(f.picSize, "MouseUp", New Point(0, 0))
                   Assert.Equal(New Rectangle(wa.X + wa.Width \ 2, wa.Y, wa.Width \ 2, wa.Height), f.Bounds)
               End Sub)
    End Sub

    ''' <summary>
    ''' The tools and close pictures open their menus. Pin, roll-up, word wrap and auto-size each
    ''' have a picture or menu item plus a box-menu item that toggle the same setting, so two clicks
    ''' restore the start. A rolled-up note is 26 pixels tall with its text box hidden.
    ''' </summary>
    <Fact>
    Public Sub ThisNoteButtonsAndToolsMenu()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = "a note"
                   Mouse(f.picTools, "MouseClick", New Point(2, 2))
                   Assert.True(f.mnuContextTools.Visible)
                   f.mnuContextTools.Close()
                   Mouse(f.picClose, "MouseClick", New Point(2, 2))
                   Assert.True(f.mnuContextClose.Visible)
                   f.mnuContextClose.Close()
                   ' Each check starts from the current value, so the toggles are tested whatever
                   ' the defaults are.
                   Dim bTop As Boolean = f.Note.TopMost
                   Click(f.picPin)
                   Assert.Equal(Not bTop, f.Note.TopMost)
                   Assert.Equal(Not bTop, f.TopMost)
                   f.mnuCPin.PerformClick()
                   Assert.Equal(bTop, f.TopMost)
                   Click(f.picRollUp)
                   Assert.Equal(26, f.Height)
                   Assert.False(f.txNoteRT.Visible)
                   f.mnuCRollUp.PerformClick()
                   Assert.True(f.Height > 26 AndAlso f.txNoteRT.Visible)
                   f.mnuCBoxRollUp.PerformClick()
                   Assert.True(f.Note.RolledUp)
                   f.mnuCBoxRollUp.PerformClick()
                   Dim bWrap As Boolean = f.txNoteRT.WordWrap
                   f.mnuCWordWrap.PerformClick()
                   Assert.Equal(Not bWrap, f.txNoteRT.WordWrap)
                   f.mnuCBoxWWrap.PerformClick()
                   Assert.Equal(bWrap, f.txNoteRT.WordWrap)
                   Dim bSize As Boolean = f.Note.AutoSize
                   f.mnuCAutoSize.PerformClick()
                   Assert.Equal(Not bSize, f.Note.AutoSize)
                   f.mnuCBoxASize.PerformClick()
                   Assert.Equal(bSize, f.Note.AutoSize)
               End Sub)
    End Sub

    ''' <summary>
    ''' With 80 lines of 300 characters, AutoSize grows the window only to MaxSize and keeps
    ''' Note.Size in step, and a single character shrinks it to MinimumSize. With AutoSize off, the
    ''' same long text leaves a size set by hand unchanged.
    ''' </summary>
    <Fact>
    Public Sub AutoSizeStaysWithinMaxSizeAndTheMinimum()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = String.Join(vbLf, Enumerable.Repeat(New String("w"c, 300), 80))
                   Assert.Equal(f.Note.MaxSize, f.Size)
                   Assert.Equal(f.Size, f.Note.Size)
                   f.txNoteRT.Text = "x"
                   Assert.Equal(f.MinimumSize, f.Size)
                   f.Note.AutoSize = False
                   f.Size = New Size(450, 350)
                   f.txNoteRT.Text = String.Join(vbLf, Enumerable.Repeat(New String("w"c, 300), 80))
                   Assert.Equal(New Size(450, 350), f.Size)
               End Sub)
    End Sub

    ''' <summary>
    ''' Creates notes 1 and 2 from different windows, then pins, unpins, rolls up and unrolls all
    ''' notes. Close all but this hides the others, and delete on note 1 drops key 1 from both
    ''' NoteGUIs and Notes. Delete all answered No keeps everything; answered Yes, it leaves one
    ''' new, empty, visible note.
    ''' </summary>
    <Fact>
    Public Sub AllNotesCommands()
        UI.Run(Sub()
                   ' d starts as Nothing and is filled by StartLicensed, which the asserts on
                   ' d.NoteGUIs and d.Notes rely on.
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = "first"
                   f.mnuCNew.PerformClick()
                   Dim g As fNote = d.NoteGUIs(1)
                   g.mnuCBoxNewNote.PerformClick()
                   Assert.Equal(3, d.NoteGUIs.Count)
                   Assert.False(g.LicenseLocked)
                   ' Each new note takes the NextColor of the window it was made from: note 1
                   ' follows f, note 2 follows g.
                   Assert.Equal(f.Note.NextColor, g.Note.BackColor)
                   Assert.Equal(g.Note.NextColor, d.NoteGUIs(2).Note.BackColor)
                   f.mnuCPinAll.PerformClick()
                   Assert.True(d.NoteGUIs.Values.All(Function(n) n.TopMost))
                   f.mnuCUnPinAll.PerformClick()
                   Assert.True(d.NoteGUIs.Values.All(Function(n) Not n.TopMost))
                   f.mnuCRollUpAll.PerformClick()
                   Assert.True(d.NoteGUIs.Values.All(Function(n) n.Height = 26))
                   f.mnuCUnRollAll.PerformClick()
                   Assert.True(d.NoteGUIs.Values.All(Function(n) n.Height > 26))
                   f.mnuCCloseAllButThis.PerformClick()
                   Assert.Equal({True, False, False}, d.NoteGUIs.Values.Select(Function(n) n.Visible))
                   g.mnuCDelete.PerformClick()
                   Assert.Equal({0, 2}, d.NoteGUIs.Keys)
                   Assert.Equal({0, 2}, d.Notes.Keys)
                   ' OnMessageBox is called before each delete all, so the confirmation gets No
                   ' the first time and Yes the second.
                   OnMessageBox("No")
                   f.mnuCDeleteAll.PerformClick()
                   Assert.Equal(2, d.Notes.Count)
                   OnMessageBox("Yes")
                   f.mnuCDeleteAll.PerformClick()
                   Dim n0 As fNote = d.NoteGUIs.Values.Single()
                   Assert.NotSame(f, n0)
                   Assert.Equal("", n0.Note.Content)
                   Assert.True(n0.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Notes 1 and 2 get text with a pause between, so note 1 is the later update. Opening note 0's
    ''' tools menu fills GoTo with the other notes, newest update first. Clicking "one" brings its
    ''' window back with its text, and the close-all-but item shows note 0's title between quote
    ''' marks.
    ''' </summary>
    <Fact>
    Public Sub GoToListsOtherNotesMostRecentlyUpdatedFirstAndOpensOne()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = "zero"
                   d.ProcCommand_Local(TNoteCommand.tAddNew, 0)
                   d.ProcCommand_Local(TNoteCommand.tAddNew, 0)
                   d.NoteGUIs(2).txNoteRT.Text = "two"
                   Threading.Thread.Sleep(20)
                   d.NoteGUIs(1).txNoteRT.Text = "one"
                   ' Note 1 is closed after getting its text, so its window leaves NoteGUIs while
                   ' GoTo below still lists it first.
                   d.NoteGUIs(1).mnuCCloseCurrent.PerformClick()
                   Assert.False(d.NoteGUIs.ContainsKey(1))
                   ' The Opening event is raised by hand, and the GoTo items and the Close All But
                   ' caption are read only after it.
                   Raise.Event(f.mnuContextTools, "Opening", New CancelEventArgs())
                   Dim items = f.mnuCGoTo.DropDownItems.Cast(Of ToolStripItem).ToList()
                   Assert.Equal({"one", "two"}, items.Select(Function(i) i.Text))
                   items(0).PerformClick()
                   Assert.True(d.NoteGUIs(1).Visible)
                   Assert.Equal("one", d.NoteGUIs(1).txNoteRT.Text)
                   Assert.Equal("Close All But    ' zero '", f.mnuCCloseAllButThis.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' The loop runs 49 times (2 to 50), so with note 0 there are 50 notes. Another New is refused
    ''' with one OK message naming the notes count limit, and the count stays 50.
    ''' </summary>
    <Fact>
    Public Sub NewNoteStopsAtFifty()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   For i As Integer = 2 To 50
                       d.ProcCommand_Local(TNoteCommand.tAddNew, 0)
                   Next
                   Assert.Equal(50, d.Notes.Count)
                   Dim lTexts As New List(Of String)
                   OnMessageBox("OK", lTexts)
                   f.mnuCNew.PerformClick()
                   Assert.Equal(50, d.Notes.Count)
                   Assert.Contains("NOTES COUNT LIMIT", lTexts.Single())
               End Sub)
    End Sub

    ''' <summary>
    ''' Hides note 1 with close all but this, then deletes note 0, and the hidden note 1 is shown as
    ''' the only window. Deleting that one too leaves a fresh visible note under key 0.
    ''' </summary>
    <Fact>
    Public Sub DeletingTheLastVisibleNoteMakesANewOneOrShowsAHiddenOne()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.mnuCNew.PerformClick()
                   Dim g As fNote = d.NoteGUIs(1)
                   f.mnuCCloseAllButThis.PerformClick()
                   Assert.False(g.Visible)
                   f.mnuCDelete.PerformClick()
                   Assert.Same(g, d.NoteGUIs.Values.Single())
                   Assert.True(g.Visible)
                   g.mnuCDelete.PerformClick()
                   Dim n As fNote = d.NoteGUIs.Values.Single()
                   Assert.NotSame(g, n)
                   Assert.Equal(0, n.iKey)
                   Assert.True(n.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' In dlgFontColor a blue colour and a 14-point monospace font are saved. The colour goes only
    ''' to the note the dialog came from, to its back colour, form colour and header BarColor, while
    ''' the font goes to both notes. A second dialog that picks pink and cancels changes nothing.
    ''' </summary>
    <Fact>
    Public Sub FontAndColorSetTheColourOfOneNoteAndTheFontOfAll()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.mnuCNew.PerformClick()
                   Dim g As fNote = d.NoteGUIs(1)
                   Dim cOther As Color = g.Note.BackColor
                   Dim fntChosen As Font = Nothing
                   OnDialog(Of dlgFontColor)(Sub(dlg)
                                                 Click(dlg.picBlue02)
                                                 dlg.fntNoteFont = New Font(FontFamily.GenericMonospace, 14)
                                                 fntChosen = dlg.fntNoteFont
                                                 Click(dlg.picSave)
                                             End Sub)
                   f.mnuCColorFont.PerformClick()
                   ' picBlue02 gives the same colour as index 3 of the ModelTests colour list.
                   Assert.Equal(Color.FromArgb(255, 200, 255, 255), f.Note.BackColor)
                   Assert.Equal(Color.FromArgb(255, 200, 255, 255), f.BackColor)
                   Assert.Equal(f.Note.BarColor, f.lbHead.BackColor)
                   Assert.Equal(cOther, g.Note.BackColor)
                   For Each n As fNote In {f, g}
                       Assert.Equal(fntChosen.Name, n.txNoteRT.Font.Name)
                       Assert.Equal(14.0F, n.txNoteRT.Font.Size)
                   Next
                   OnDialog(Of dlgFontColor)(Sub(dlg)
                                                 Click(dlg.picPink01)
                                                 Click(dlg.picCancel)
                                             End Sub)
                   f.mnuCBoxColorFont.PerformClick()
                   Assert.Equal(Color.FromArgb(255, 200, 255, 255), f.Note.BackColor)
               End Sub)
    End Sub

    ''' <summary>
    ''' Close current on note 0 drops it from NoteGUIs and writes the notes file. Close all on note
    ''' 1 empties NoteGUIs and hides snDash. Reading sNotes.bin back gives only the two notes with
    ''' text, renumbered 0 and 1, so the empty note 1 is not kept.
    ''' </summary>
    <Fact>
    Public Sub CloseCurrentHidesAndSavesCloseAllSavesNotesWithTextAndExits()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = "keep me"
                   f.mnuCNew.PerformClick()
                   Dim g As fNote = d.NoteGUIs(1)
                   f.mnuCNew.PerformClick()
                   ' Note 1, the window g, gets no text and so is left out of the saved file.
                   d.NoteGUIs(2).txNoteRT.Text = "and me"
                   f.mnuCCloseCurrent.PerformClick()
                   Assert.False(d.NoteGUIs.ContainsKey(0))
                   Assert.True(IO.File.Exists(NotesFile))
                   g.mnuCCloseAll.PerformClick()
                   Assert.Empty(d.NoteGUIs)
                   Assert.False(d.Visible)
                   Dim cRead = CType(Hidden.Call(d, "ReadNotes", d.ApplicationDataPath & "\sNotes.bin"), SortedDictionary(Of Integer, sNote))
                   Assert.Equal({"keep me", "and me"}, cRead.Values.Select(Function(n) n.Content))
                   Assert.Equal({0, 1}, cRead.Keys)
               End Sub)
    End Sub

    ''' <summary>
    ''' Deletes the notes file before snDash is shown. The tipScreen handler reads one tip, moves to
    ''' the next, ticks hide tips and saves. Note 0 and a note added later both have ShowTips off
    ''' and no header tooltip, and ShowTips in either menu switches the setting for every note.
    ''' </summary>
    <Fact>
    Public Sub TipOfTheDayHidesTipsForAllNotesAndShowTipsSwitchesThemBack()
        UI.Run(Sub()
                   If IO.File.Exists(NotesFile) Then IO.File.Delete(NotesFile)
                   Dim sTip As String = Nothing, sNext As String = Nothing
                   OnDialog(Of tipScreen)(Sub(t)
                                              sTip = t.lbTip.Text
                                              Click(t.picNext)
                                              sNext = t.lbTip.Text
                                              t.chHideTips.Checked = True
                                              Click(t.picSave)
                                          End Sub)
                   ' Uses the My.Forms default instance instead of Start, and sets iLicLevel to 1
                   ' below before adding a note.
                   Dim d As snDash = Sticky_Notes.My.Forms.snDash
                   d.Show()
                   Assert.NotEqual(sTip, sNext)
                   Dim f As fNote = d.NoteGUIs(0)
                   Assert.False(f.Note.ShowTips)
                   d.iLicLevel = 1
                   d.ProcCommand_Local(TNoteCommand.tAddNew, 0)
                   Dim g As fNote = d.NoteGUIs(1)
                   Assert.False(g.Note.ShowTips)
                   ' With tips off the header has no tooltip; once ShowTips is on, it begins "Move
                   ' Note".
                   Assert.Equal("", g.ttipNote.GetToolTip(g.lbHead))
                   g.mnuCShowTips.PerformClick()
                   Assert.True(d.Notes.Values.All(Function(n) n.ShowTips))
                   Assert.StartsWith("Move Note", g.ttipNote.GetToolTip(g.lbHead))
                   g.mnuCBoxShowTips.PerformClick()
                   Assert.True(d.Notes.Values.All(Function(n) Not n.ShowTips))
               End Sub)
    End Sub

    ''' <summary>
    ''' Load at startup writes the executable path under the HKLM Run key with the name "Sticky
    ''' Notes" and sets RunAtStartup, and a second click removes it. The menu image, refreshed on
    ''' each Opening, shows the current state.
    ''' </summary>
    <Fact>
    Public Sub LoadWhenComputerStartsSetsAndRemovesTheRunValue()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim sRun As String = "SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
                   Dim sName As String = "Sticky Notes"
                   Dim b64 As Boolean = Environment.Is64BitOperatingSystem
                   ' Any earlier value is removed first, so the first click turns the setting on.
                   CommonLibrary.modCommon.RegValueRemove(CommonLibrary.modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, sRun, sName, b64)
                   f.mnuCLoadAtStartup.PerformClick()
                   Assert.Equal(Application.ExecutablePath, CommonLibrary.modCommon.RegValueRead(0, sRun, sName, b64))
                   Assert.True(f.Note.RunAtStartup)
                   Raise.Event(f.mnuContextTools, "Opening", New CancelEventArgs())
                   Assert.NotNull(f.mnuCLoadAtStartup.Image)
                   f.mnuCLoadAtStartup.PerformClick()
                   ' After removal the read returns an empty string.
                   Assert.Equal("", CommonLibrary.modCommon.RegValueRead(0, sRun, sName, b64))
                   Raise.Event(f.mnuContextTools, "Opening", New CancelEventArgs())
                   Assert.Null(f.mnuCLoadAtStartup.Image)
               End Sub)
    End Sub

    ''' <summary>
    ''' Replaces the Mono registry folder for the Run key with a plain file of the same name, so the
    ''' Run value cannot be written. tRunAtStart must then create Sticky Notes.lnk in the Startup
    ''' folder, containing the executable path, and still set RunAtStartup. Finally removes the link
    ''' and the file and puts the saved folder back.
    ''' </summary>
    <Fact>
    Public Sub LoadWhenComputerStartsFallsBackToAStartupShortcutWhereTheRunValueCannotBeWritten()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   Dim sRunDir As String = "/etc/mono/registry/LocalMachine/software/microsoft/windows/currentversion/run"
                   Dim sLink As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\Sticky Notes.lnk"
                   CommonLibrary.modCommon.RegValueRemove(CommonLibrary.modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, "SOFTWARE\Microsoft\Windows\CurrentVersion\Run", "Sticky Notes", Environment.Is64BitOperatingSystem)
                   If IO.Directory.Exists(sRunDir) Then IO.Directory.Move(sRunDir, sRunDir & ".saved")
                   IO.File.WriteAllText(sRunDir, "")
                   Try
                       d.ProcCommand_Local(TNoteCommand.tRunAtStart, f.iKey)
                       Assert.True(IO.File.Exists(sLink))
                       Assert.Contains(Application.ExecutablePath, IO.File.ReadAllText(sLink))
                       Assert.True(f.Note.RunAtStartup)
                       ' The tRunAtStartup command must return True with the shortcut in place.
                       Assert.True(d.ProcCommand_Local(TNoteCommand.tRunAtStartup, f.iKey))
                   Finally
                       If IO.File.Exists(sLink) Then IO.File.Delete(sLink)
                       IO.File.Delete(sRunDir)
                       If IO.Directory.Exists(sRunDir & ".saved") Then IO.Directory.Move(sRunDir & ".saved", sRunDir)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Started through Start rather than StartLicensed, note 0 is locked. Once its tools menu
    ''' opens, New, Delete All and GoTo are disabled while Register, Buy and About stay enabled.
    ''' </summary>
    <Fact>
    Public Sub LockedNoteDisablesMostMenuItems()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Dim f As fNote = d.NoteGUIs(0)
                   Raise.Event(f.mnuContextTools, "Opening", New CancelEventArgs())
                   Assert.False(f.mnuCNew.Enabled OrElse f.mnuCDeleteAll.Enabled OrElse f.mnuCGoTo.Enabled)
                   Assert.True(f.mnuCRegister.Enabled AndAlso f.mnuCBuy.Enabled AndAlso f.mnuCAbout.Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' The About dialog's title, version and company labels are joined with "|" and compared as one
    ''' string, and OK then closes the dialog.
    ''' </summary>
    <Fact>
    Public Sub AboutOpensFromTheToolsMenu()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Dim sText As String = Nothing
                   OnDialog(Of fAbout)(Sub(a)
                                           sText = a.lbTitle.Text & "|" & a.lbVersion.Text & "|" & a.lbCompany.Text
                                           a.btnOK.PerformClick()
                                       End Sub)
                   d.NoteGUIs(0).mnuCAbout.PerformClick()
                   Assert.Equal("Sticky Notes|Version 1.0.0.0|Custom BrideLor Inc.", sText)
               End Sub)
    End Sub

End Class

''' <summary>
''' Commands for all notes after one of them has been closed.
''' </summary>
Public Class ClosedNoteTests

    ''' <summary>
    ''' Rolls up all three notes and closes note 0. Unroll all must then unroll every remaining
    ''' window. Delete all answered Yes must leave only key 0, with empty content and a visible
    ''' window, even though note 0 had text and no window.
    ''' </summary>
    <Fact>
    Public Sub UnrollAllAndDeleteAllAlsoWorkWhenANoteWasClosed()
        UI.Run(Sub()
                   Dim d As snDash = Nothing
                   Dim f As fNote = StartLicensed(d)
                   f.txNoteRT.Text = "closed one"
                   f.mnuCNew.PerformClick()
                   f.mnuCNew.PerformClick()
                   Dim g As fNote = d.NoteGUIs(1)
                   g.mnuCRollUpAll.PerformClick()
                   f.mnuCCloseCurrent.PerformClick()
                   g.mnuCUnRollAll.PerformClick()
                   Assert.True(d.NoteGUIs.Values.All(Function(n) n.Height > 26))
                   OnMessageBox("Yes")
                   g.mnuCDeleteAll.PerformClick()
                   Assert.Equal({0}, d.Notes.Keys)
                   Assert.Equal("", d.Notes(0).Content)
                   Assert.True(d.NoteGUIs(0).Visible)
               End Sub)
    End Sub

End Class

''' <summary>
''' Drags each movable dialog by its header label.
''' </summary>
Public Class DialogDragTests

    ''' <summary>
    ''' Each dialog's header is pressed at (30, 5) and moved 70 right and 40 down, so the form goes
    ''' from (100, 100) to (170, 140), and a MouseMove after release must not move it. dlgFontColor,
    ''' wizAlarm and picSound are given a colour string, a font or a clsAlarm before being shown.
    ''' </summary>
    <Fact>
    Public Sub EachDialogMovesByItsHeader()
        UI.Run(Sub()
                   Dim Drag = Sub(f As Form, lbl As Label)
                                  f.Show()
                                  f.Location = New Point(100, 100)
                                  Dim pStart As Point = lbl.PointToScreen(New Point(30, 5))
                                  Mouse(lbl, "MouseDown", New Point(30, 5))
                                  Mouse(lbl, "MouseMove", lbl.PointToClient(pStart + New Size(70, 40)))
                                  ' The release point (0, 0) does not change the position; the
                                  ' form stays where the last move put it.
                                  Mouse(lbl, "MouseUp", New Point(0, 0))
                                  Assert.Equal(New Point(170, 140), f.Location)
                                  Mouse(lbl, "MouseMove", New Point(300, 300))
                                  Assert.Equal(New Point(170, 140), f.Location)
                                  f.Close()
                              End Sub
                   Dim t As New tipScreen()
                   Drag(t, t.lbDragBar)
                   Dim c As New dlgFontColor With {.sSelectedColor = "", .fntNoteFont = New Font(FontFamily.GenericSansSerif, 10)}
                   Drag(c, c.lbHead)
                   Dim w As New wizAlarm With {.oAlarm = New clsAlarm}
                   Drag(w, w.lbHead)
                   Dim p As New picSound With {.oAlarm = New clsAlarm}
                   Drag(p, p.lbHead)
               End Sub)
    End Sub

End Class
