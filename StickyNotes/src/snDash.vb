Imports System.IO

''' <summary>
''' Keeps all notes in memory and runs their windows. Notes holds the note data and NoteGUIs holds
''' the open windows, and both use the same integer key. On load the form checks the license, reads
''' the saved notes file, builds one window per note, lays the windows out on the primary screen and
''' copies the alarm sounds into the shared folder. Each window calls back through four delegates.
''' Each _Remote method marshals onto this form's thread with Invoke and then runs the matching
''' _Local method. Closing a window saves every non-blank note and closes this form once no window
''' is visible, while a master timer fires alarms and plays their sounds through one WPF
''' MediaElement.
''' </summary>
Public Class snDash

    ''' <summary>
    ''' Registry root handed to the license object in ValidateLicense.
    ''' </summary>
    Public Const sRegKeyRoot As String = "SOFTWARE\\Custom BrideLor\\Sticky Notes"
    Public Const sAppCode As String = "STN"

    ''' <summary>
    ''' License level from ValidateLicense. Only 1 unlocks the note windows, since every window gets
    ''' LicenseLocked = (iLicLevel &lt;&gt; 1).
    ''' </summary>
    Friend iLicLevel As Integer = 0
    ''' <summary>
    ''' Built by ValidateLicense. Its LicenseType and DaysLeft decide iLicLevel.
    ''' </summary>
    Protected Friend oLicense As velbeVel.clsVelbeVel

    ''' <summary>
    ''' Machine-wide folder under CommonApplicationData. It holds the notes file and the copied
    ''' sound files, and it is also passed to the license object.
    ''' </summary>
    Private sAppDataPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.CommonApplicationData) + "\cylaZa\StickyNotes"


#Region " Properties "
    ''' <summary>
    ''' Creates the folder on first use, so callers can append a file name to the result without
    ''' checking that the folder exists.
    ''' </summary>
    Friend ReadOnly Property ApplicationDataPath() As String
        Get
            Try
                If Not Directory.Exists(sAppDataPath) Then
                    Directory.CreateDirectory(sAppDataPath)
                End If
                Return sAppDataPath
            Catch ex As Exception
                Throw ex
            End Try
        End Get
    End Property

    Private cNotes As SortedDictionary(Of Integer, sNote)
    ''' <summary>
    ''' The getter never returns Nothing: a missing dictionary is created on demand. Keys are the
    ''' note keys shared with NoteGUIs. A note may be here without a window until tOpenNote builds
    ''' one.
    ''' </summary>
    Friend Property Notes() As SortedDictionary(Of Integer, sNote)
        Get
            If IsNothing(cNotes) Then
                cNotes = New SortedDictionary(Of Integer, sNote)
            End If
            Return cNotes
        End Get
        Set(ByVal value As SortedDictionary(Of Integer, sNote))
            cNotes = value
        End Set
    End Property


    Private cNoteGUIs As SortedDictionary(Of Integer, fNote)
    ''' <summary>
    ''' Open note windows, keyed like Notes. Windows are removed from here when closed, but their
    ''' notes stay in Notes.
    ''' </summary>
    Friend Property NoteGUIs() As SortedDictionary(Of Integer, fNote)
        Get
            If IsNothing(cNoteGUIs) Then
                cNoteGUIs = New SortedDictionary(Of Integer, fNote)
            End If
            Return cNoteGUIs
        End Get
        Set(ByVal value As SortedDictionary(Of Integer, fNote))
            cNoteGUIs = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Startup order is license check, load or create notes, build windows, lay them out, optional
    ''' tips screen, then copy sounds. Any exception shows its message with the iLine marker and
    ''' closes this form.
    ''' </summary>
    Private Sub snDash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Progress marker that is appended to the error message, so a failure report shows how far
        ' loading got.
        Dim iLine As Integer = 55
        Try

            iLicLevel = 0
            ' A failure inside ValidateLicense yields 0, which takes the locked branch below.
            iLicLevel = ValidateLicense()

            iLine = 61

            iLine = 68
            ' Level 1 loads the stored notes. Every other level shows a single note that carries
            ' the registration message.
            Select Case iLicLevel
                Case 1
                    iLine = 71

                    Dim sNotesStorePath As String = Me.ApplicationDataPath + "\sNotes.bin"
                    Dim cNotesR As SortedDictionary(Of Integer, sNote) = ReadNotes(sNotesStorePath)
                    iLine = 75
                    ' A missing, empty or unreadable notes file gives an empty dictionary, so one
                    ' fresh note is added under key 0.
                    If cNotesR.Count = 0 Then
                        cNotesR.Add(cNotesR.Count, Me.NewNote)
                    End If

                    iLine = 79
                    ' With a single stored note, it is kept under key 0 whatever its content.
                    ' Saved files always use keys 0 to count-1, so key 0 exists.
                    If cNotesR.Count < 2 Then
                        iLine = 82
                        If cNotesR.Count = 0 Then
                            Throw New System.ApplicationException("Application Failed To Initialize Notes (44)")
                        End If

                        iLine = 84
                        Me.Notes = New SortedDictionary(Of Integer, sNote)
                        iLine = 86
                        Me.Notes.Add(0, cNotesR(0))
                        iLine = 88

                        For Each [oN] As KeyValuePair(Of Integer, sNote) In Me.Notes
                            iLine = 90
                            Dim fN As New fNote
                            iLine = 92
                            fN.LicenseLocked = (Me.iLicLevel <> 1)
                            iLine = 94
                            fN.Note = [oN].Value
                            fN.txNoteRT.Text = [oN].Value.Content
                            iLine = 96
                            ' Gives the window its way back to this form for commands, closing,
                            ' the date-ordered key list and the menu titles.
                            fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                            iLine = 98
                            fN.iKey = [oN].Key
                            iLine = 100
                            fN.LicenseLocked = (Me.iLicLevel <> 1)
                            iLine = 102
                            Me.NoteGUIs.Add([oN].Key, fN)
                            iLine = 104
                        Next
                        iLine = 94

                    Else
                        iLine = 96
                        ' With several stored notes, blank ones are dropped and the rest are
                        ' renumbered densely in key order. Stored keys 0, 1 and 2 with key 1 blank
                        ' become keys 0 and 1.
                        For Each [oN] As KeyValuePair(Of Integer, sNote) In cNotesR
                            If (([oN].Value.Content.Trim.Length > 0) Or (cNotesR.Count = 1)) Then
                                With [oN].Value
                                    ' An overdue repeating alarm has NextAlarm set to one minute
                                    ' before now and then SetNextAlarm is called. Overdue alarms
                                    ' that do not repeat are left as they are, so the first timer
                                    ' tick fires them.
                                    If (.Alarm.IsON) Then
                                        If (.Alarm.Repeat) Then
                                            If (.Alarm.NextAlarm < Now()) Then
                                                .Alarm.NextAlarm = Now.AddMinutes(-1)
                                                .Alarm.SetNextAlarm()
                                            End If
                                        End If
                                    End If
                                End With
                                ' Using the current count as the key keeps the keys contiguous
                                ' from 0.
                                Me.Notes.Add(Me.Notes.Count, [oN].Value)
                            End If

                        Next
                        iLine = 102

                        For Each [oN] As KeyValuePair(Of Integer, sNote) In Me.Notes

                            Dim fN As New fNote
                            fN.LicenseLocked = (Me.iLicLevel <> 1)
                            fN.Note = [oN].Value
                            fN.txNoteRT.Text = [oN].Value.Content
                            fN.iKey = [oN].Key
                            fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                            Me.NoteGUIs.Add([oN].Key, fN)
                        Next
                    End If
                    iLine = 115

                Case Else
                    ' Notes is still empty at this point, so n is 0. That satisfies the
                    ' NoteGUIs(0) lookup further down.
                    Dim n As Integer = Me.Notes.Count
                    Me.Notes.Add(n, Me.NewNote)
                    Me.Notes(n).Content = "Invalid License Key" + vbCrLf + vbCrLf + "Your copy of  Sticky Notes is not registered yet." + vbCrLf + "To register please use the 'Lock' button below." + vbCrLf + "To purchase a license key use 'Buy' button below to " + vbCrLf + "navigate to a secure server."
                    Me.Notes(n).CreationDate = Now()
                    Me.Notes(n).UpdatedDate = Now()
                    Me.Notes(n).Size = New System.Drawing.Size(500, 300)

                    Dim fN As New fNote
                    fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                    fN.iKey = n
                    fN.LicenseLocked = (Me.iLicLevel <> 1)
                    fN.Note = Me.Notes(n)
                    fN.txNoteRT.Text = Me.Notes(n).Content
                    Me.NoteGUIs.Add(n, fN)

            End Select

            iLine = 124

            ' Layout works in the primary screen's working area, which excludes the taskbar.
            Dim iWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width
            Dim iHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
            Dim iRowCount As Integer = 0
            Dim iColCount As Integer = 0
            Dim pKM As Point = Nothing
            Dim pNoteLoc As New Point
            Dim iColAdj As Integer = 0
            Dim bUseTips As Boolean = False

            ' for arranging "new' notes 
            fNote.sRTFSignature = Me.NoteGUIs.Item(0).txNoteRT.Rtf.Substring(0, Me.NoteGUIs.Item(0).txNoteRT.Rtf.IndexOf(CChar(vbLf)))
            ' Every branch above creates a window under key 0, which the unnumbered signature line
            ' just before this loop reads.
            For Each iKey As Integer In Me.NoteGUIs.Keys
                ' Hidden notes are made visible again at every start.
                If Me.NoteGUIs(iKey).Note.Hidden Then
                    Notes(iKey).Hidden = False
                End If
                ' Rolled-up notes stack down the right edge, 26 px per row, starting at y = 26.
                ' When less than 30 px is left below a row, the next row restarts at the top in a
                ' column 90 px further left. With a working height of 1040, row 39 sits at y =
                ' 1014, which leaves 26 px, so the column moves.
                If Me.Notes(iKey).RolledUp Then
                    iRowCount += 1
                    pKM = New Point(iWidth - iColAdj - Me.Notes(iKey).Size.Width, (iRowCount * 26))
                    Me.NoteGUIs(iKey).Location = pKM
                    Me.NoteGUIs(iKey).Size = Me.Notes(iKey).Size
                    If (iHeight - pKM.Y) < 30 Then
                        iRowCount = 0
                        iColAdj = iColAdj + 90
                    End If
                Else
                    ' Notes that are not auto-sized are capped at half the working width and
                    ' height. On a 1920 x 1040 area a note is limited to 960 x 520.
                    If (Not Me.Notes(iKey).AutoSize) Then
                        If (Me.Notes(iKey).Size.Width > CInt(iWidth * 0.5)) Then
                            Me.Notes(iKey).Size = New System.Drawing.Size(CInt(iWidth * 0.5), Me.Notes(iKey).Size.Height)
                        End If
                        If (Me.Notes(iKey).Size.Height > CInt(iHeight * 0.5)) Then
                            Me.Notes(iKey).Size = New System.Drawing.Size(Me.Notes(iKey).Size.Width, CInt(iHeight * 0.5))
                        End If
                    End If
                    ' TOP RIGHT + BUMPS
                    Select Case (iColCount Mod 4)

                        ' Unrolled notes cycle through four anchor points, and each note's
                        ' bottom-right corner is placed on its anchor. For a 300 x 150 note on a
                        ' 1920 x 1040 area, case 1 gives x = 1440 - 300 = 1140 and y = 697 - 150 =
                        ' 547.
                        Case 0
                            ' A lone note has its top at a third of the height instead of being
                            ' bottom-aligned. On 1920 x 1040 with a 300 x 150 note it lands at
                            ' (986, 343).
                            If (Me.Notes.Count = 1) Then
                                ' this is an active note so push left
                                pNoteLoc = New Point(CInt(iWidth * 0.67) - Me.Notes(iKey).Size.Width, CInt(iHeight * 0.33))
                            Else
                                pNoteLoc = New Point(CInt(iWidth * 0.67) - Me.Notes(iKey).Size.Width, CInt(iHeight * 0.67) - Me.Notes(iKey).Size.Height)
                            End If

                        Case 1
                            pNoteLoc = New Point(CInt(iWidth * 0.75) - Me.Notes(iKey).Size.Width, CInt(iHeight * 0.67) - Me.Notes(iKey).Size.Height)
                        Case 2
                            pNoteLoc = New Point(CInt(iWidth * 0.75) - Me.Notes(iKey).Size.Width, CInt(iHeight * 0.75) - Me.Notes(iKey).Size.Height)
                        Case 3
                            pNoteLoc = New Point(CInt(iWidth * 0.67) - Me.Notes(iKey).Size.Width, CInt(iHeight * 0.75) - Me.Notes(iKey).Size.Height)

                    End Select
                    ' The fifth unrolled note returns to the case 0 anchor, so every fourth note
                    ' overlaps the one four before it.
                    iColCount += 1
                    ' Only the left and top edges are clamped. A note wider or taller than its
                    ' anchor coordinate is pinned to the working area's origin on that axis.
                    If (pNoteLoc.X < Screen.PrimaryScreen.WorkingArea.X) Then
                        pNoteLoc = New Point(Screen.PrimaryScreen.WorkingArea.X, pNoteLoc.Y)
                    End If
                    If (pNoteLoc.Y < Screen.PrimaryScreen.WorkingArea.Y) Then
                        pNoteLoc = New Point(pNoteLoc.X, Screen.PrimaryScreen.WorkingArea.Y)
                    End If
                    Me.NoteGUIs(iKey).Location = pNoteLoc
                    Me.NoteGUIs(iKey).Size = Me.Notes(iKey).Size
                End If
                Me.NoteGUIs(iKey).Show()
                ' Restores the caret to the saved CursorPosition with nothing selected.
                Me.NoteGUIs(iKey).txNoteRT.SelectionStart = Me.Notes(iKey).CursorPosition
                Me.NoteGUIs(iKey).txNoteRT.SelectionLength = 0
                Me.NoteGUIs(iKey).SyncGUI()
                Me.NoteGUIs(iKey).SynchTextBox()
                ' The tips screen appears if any note has ShowTips set.
                bUseTips = (bUseTips Or Me.NoteGUIs(iKey).Note.ShowTips)
            Next

            If bUseTips Then
                Dim dtipST As tipScreen = New tipScreen
                ' Only an OK result changes the setting. The checkbox is then applied to every
                ' note, with key -1 because no single note is meant.
                If (dtipST.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    If (dtipST.chHideTips.Checked) Then
                        Me.ProcCommand_Local(TNoteCommand.tHideTips, -1)
                    Else
                        Me.ProcCommand_Local(TNoteCommand.tShowTips, -1)
                    End If
                End If

            End If


            'Copy sound files
            Dim sRef As String = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) + "\cylaZa\SNotes"
            ' Sounds are copied from the per-user ApplicationData folder into the shared folder,
            ' and only when the file is missing from the shared folder. Existing copies are never
            ' overwritten, and a missing source is skipped silently. These nine names must match
            ' the list in SoundAlarm.
            If Not Directory.Exists(sRef) Then
                Directory.CreateDirectory(sRef)
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Default.mp3") Then
                If File.Exists(sRef + "\Default.mp3") Then
                    File.Copy(sRef + "\Default.mp3", Me.ApplicationDataPath + "\Default.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Railroad Crossing.mp3") Then
                If File.Exists(sRef + "\Railroad Crossing.mp3") Then
                    File.Copy(sRef + "\Railroad Crossing.mp3", Me.ApplicationDataPath + "\Railroad Crossing.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Rooster.mp3") Then
                If File.Exists(sRef + "\Rooster.mp3") Then
                    File.Copy(sRef + "\Rooster.mp3", Me.ApplicationDataPath + "\Rooster.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Ship Bell.mp3") Then
                If File.Exists(sRef + "\Ship Bell.mp3") Then
                    File.Copy(sRef + "\Ship Bell.mp3", Me.ApplicationDataPath + "\Ship Bell.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Siren.mp3") Then
                If File.Exists(sRef + "\Siren.mp3") Then
                    File.Copy(sRef + "\Siren.mp3", Me.ApplicationDataPath + "\Siren.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Sunday Church.mp3") Then
                If File.Exists(sRef + "\Sunday Church.mp3") Then
                    File.Copy(sRef + "\Sunday Church.mp3", Me.ApplicationDataPath + "\Sunday Church.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Tornado Siren.mp3") Then
                If File.Exists(sRef + "\Tornado Siren.mp3") Then
                    File.Copy(sRef + "\Tornado Siren.mp3", Me.ApplicationDataPath + "\Tornado Siren.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Whistling.mp3") Then
                If File.Exists(sRef + "\Whistling.mp3") Then
                    File.Copy(sRef + "\Whistling.mp3", Me.ApplicationDataPath + "\Whistling.mp3")
                End If
            End If
            If Not File.Exists(Me.ApplicationDataPath + "\Woop Woop.mp3") Then
                If File.Exists(sRef + "\Woop Woop.mp3") Then
                    File.Copy(sRef + "\Woop Woop.mp3", Me.ApplicationDataPath + "\Woop Woop.mp3")
                End If
            End If
        Catch ex As Exception


            ' iLine tells which step was reached last. An inner exception is shown in a second
            ' box.
            MsgBox(ex.Message + " (" + iLine.ToString + ")")
            If ex.InnerException IsNot Nothing Then
                MsgBox(ex.InnerException.Message)
            End If
            ' Closing this form ends the load, so no note windows are left half-built and running.
            Me.Close()

        End Try
    End Sub

    ''' <summary>
    ''' Deserialises the whole note dictionary from the binary file written by SaveNotes.
    ''' </summary>
    Private Function ReadNotes(ByVal sPath As String) As SortedDictionary(Of Integer, sNote)

        Try
            ' An empty path or a missing file is not an error. The empty result makes the load
            ' create one new note.
            If (sPath.Length = 0 Or Not File.Exists(sPath)) Then
                Return New SortedDictionary(Of Integer, sNote)
            End If
            Dim aFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' The binder decides which types the stream may create. An unlisted type aborts the
            ' read and lands in the Catch below.
            aFormatter.Binder = New NotesBinder

            Using sFile As IO.FileStream = File.OpenRead(sPath)

                ' DirectCast throws if the root object is not a note dictionary, and that case is
                ' handled like any other read failure.
                Return DirectCast(aFormatter.Deserialize(sFile), SortedDictionary(Of Integer, sNote))
            End Using
        Catch ex As Exception
            ' The next save would overwrite the file, so a copy is kept and the user is told.
            File.Copy(sPath, sPath + ".bad", True)
            MsgBox("The saved notes could not be read (" + ex.Message + "). A copy is kept in " + sPath + ".bad")
            ' Returning an empty dictionary lets the load start again with one fresh note.
            Return New SortedDictionary(Of Integer, sNote)
        End Try
    End Function

    ''' <summary>
    ''' Lets ReadNotes make only the types that SaveNotes writes: the notes and their alarms, fonts,
    ''' colours, points and sizes, and the collections that hold them. Any other type is refused.
    ''' </summary>
    Private Class NotesBinder
        Inherits System.Runtime.Serialization.SerializationBinder

        ''' <summary>
        ''' Concrete types a note graph may contain. Primitives and enums are accepted separately by
        ''' Allowed.
        ''' </summary>
        Private Shared ReadOnly aTypes As Type() = {GetType(String), GetType(Date), GetType(sNote), GetType(clsAlarm), GetType(Point), GetType(Size), GetType(Rectangle), GetType(Color), GetType(Font)}
        ''' <summary>
        ''' Generic type definitions accepted by full name, in the CLR form that uses a backtick and
        ''' arity and a plus sign for nested types. Their type arguments are checked one by one.
        ''' </summary>
        Private Shared ReadOnly aGenerics As String() = {"System.Collections.Generic.SortedDictionary`2", "System.Collections.Generic.SortedDictionary`2+KeyValuePairComparer",
            "System.Collections.Generic.TreeSet`1", "System.Collections.Generic.KeyValuePair`2", "System.Collections.Generic.Dictionary`2",
            "System.Collections.Generic.GenericComparer`1", "System.Collections.Generic.GenericEqualityComparer`1"}

        ''' <summary>
        ''' Resolves the assembly-qualified name, then throws if the name does not resolve or the
        ''' type is not allowed. The exception stops deserialisation.
        ''' </summary>
        Public Overrides Function BindToType(ByVal sAssemblyName As String, ByVal sTypeName As String) As Type
            Dim t As Type = Type.GetType(sTypeName + ", " + sAssemblyName)
            If IsNothing(t) OrElse Not Allowed(t) Then Throw New System.Runtime.Serialization.SerializationException("Not a notes type: " + sTypeName)
            Return t
        End Function

        ''' <summary>
        ''' Recursive check. Arrays are judged by their element type, and generic types by their
        ''' definition name plus every argument. SortedDictionary(Of Integer, sNote) passes, because
        ''' the definition is listed, Integer is primitive and sNote is listed. List(Of sNote)
        ''' fails, because List`1 is not listed.
        ''' </summary>
        Private Shared Function Allowed(ByVal t As Type) As Boolean
            If t.IsArray Then Return Allowed(t.GetElementType)
            If t.IsGenericType Then Return aGenerics.Contains(t.GetGenericTypeDefinition.FullName) AndAlso t.GetGenericArguments.All(AddressOf Allowed)
            Return t.IsPrimitive OrElse t.IsEnum OrElse aTypes.Contains(t)
        End Function
    End Class
    ''' <summary>
    ''' Writes the dictionary in one piece and returns False after telling the user on failure.
    ''' </summary>
    Private Function SaveNotes(ByVal cNotes As SortedDictionary(Of Integer, sNote), ByVal sPath As String) As Boolean
        Try
            Dim aFormatter As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            ' FileMode.Create truncates an existing file, so each save replaces the whole file.
            ' After truncation the end is position 0, so the seek leaves writing at the start.
            Using sFile As IO.FileStream = File.Open(sPath, FileMode.Create)
                sFile.Seek(0, SeekOrigin.End)
                aFormatter.Serialize(sFile, cNotes)
            End Using
            Return True
        Catch ex As Exception
            MsgBox("The notes could not be saved (" + ex.Message + ").")
            Return False

        End Try
    End Function

    ''' <summary>
    ''' Signature used to marshal a command to the form's thread. It has no third parameter, so
    ''' marshalled calls run with bForceUnRolled at its default of True.
    ''' </summary>
    Public Delegate Function _DashCommand(ByVal tCommand As Integer, ByVal iKey As Integer) As Boolean

    ''' <summary>
    ''' Entry point for note windows that may run on another thread. Invoke runs ProcCommand_Local
    ''' on this form's thread, waits for it and returns its result. Any exception becomes False.
    ''' </summary>
    Friend Function ProcCommand_Remote(ByVal iCmd As Integer, ByVal iKey As Integer) As Boolean
        Try
            If (Me.InvokeRequired) Then
                Dim dCmd As New _DashCommand(AddressOf ProcCommand_Local)

                Return Me.Invoke(dCmd, {iCmd, iKey})
            Else
                Return Me.ProcCommand_Local(iCmd, iKey)
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Runs one TNoteCommand for the note at iKey, or for all notes. The result is not a plain
    ''' success flag: only a few commands return True, and most fall through to False after doing
    ''' their work. Any exception, such as an unknown key, also returns False.
    ''' </summary>
    Friend Function ProcCommand_Local(ByVal iCmd As Integer, ByVal iKey As Integer, Optional ByVal bForceUnRolled As Boolean = True) As Boolean
        Try
            Select Case iCmd
                Case TNoteCommand.tCloseNote
                    ' The note is emptied before it is dropped, so the shared sNote object that
                    ' its window also holds reads as blank.
                    Me.Notes(iKey).Content = ""

                    Me.NoteGUIs(iKey).Close()
                    Me.NoteGUIs(iKey).Dispose()
                    Me.NoteGUIs.Remove(iKey)
                    Me.Notes.Remove(iKey)
                    ' Finds the highest remaining window key and whether any window is still
                    ' visible. iMax stays -1 when no window is left.
                    Dim iMax As Integer = -1
                    Dim bAnyVisible As Boolean = False
                    For Each kvGUI As KeyValuePair(Of Integer, fNote) In Me.NoteGUIs
                        If (kvGUI.Key > iMax) Then
                            iMax = kvGUI.Key
                        End If
                        bAnyVisible = (bAnyVisible Or kvGUI.Value.Visible)

                    Next
                    ' If nothing is visible, the closed note is replaced. With no windows at all,
                    ' a fresh note is built under key 0. Otherwise the window with the highest key
                    ' is restored, unrolled, shown and focused.
                    If Not bAnyVisible Then
                        If iMax = -1 Then

                            Dim sN As sNote = Me.NewNote
                            Me.Notes.Add(0, sN)
                            Dim fN As New fNote
                            fN.LicenseLocked = (Me.iLicLevel <> 1)
                            fN.Note = sN
                            fN.txNoteRT.Text = sN.Content
                            fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                            fN.iKey = 0
                            fN.LicenseLocked = (Me.iLicLevel <> 1)
                            fN.Location = sN.Location
                            Me.NoteGUIs.Add(0, fN)
                            ' A locked window gets the registration text instead of a blank note.
                            If (Me.NoteGUIs(0).LicenseLocked) Then
                                Me.Notes(0).Content = "Invalid License Key" + vbCrLf + vbCrLf + "Your copy of  Sticky Notes is not registered yet." + vbCrLf + "To register please use the 'Lock' button below." + vbCrLf + "To purchase a license key use 'Buy' button below to " + vbCrLf + "navigate to a secure server."
                            End If
                            Me.NoteGUIs(0).Show()
                            Me.NoteGUIs(0).txNoteRT.SelectionStart = Me.Notes(0).CursorPosition
                            Me.NoteGUIs(0).txNoteRT.SelectionLength = 0
                            Me.NoteGUIs(0).SyncGUI()
                            Me.NoteGUIs(0).SynchTextBox()
                        Else
                            Dim fN As fNote = Me.NoteGUIs(iMax)
                            If (fN.WindowState = FormWindowState.Minimized) Then
                                fN.WindowState = FormWindowState.Normal
                            End If
                            fN.Note.RolledUp = False
                            fN.Show()
                            fN.SyncGUI()
                            fN.SynchTextBox()
                            fN.Focus()
                            Return True
                        End If
                    End If

                ' Every note is blanked and every open window closed. Then both dictionaries are
                ' replaced rather than emptied during the For Each, and one fresh note is left
                ' under key 0.
                Case TNoteCommand.tDeleteAll
                    Try
                        For Each _kvp As KeyValuePair(Of Integer, sNote) In Me.Notes
                            _kvp.Value.Content = ""

                            If Me.NoteGUIs.ContainsKey(_kvp.Key) Then
                                Me.NoteGUIs(_kvp.Key).Close()
                                Me.NoteGUIs(_kvp.Key).Dispose()
                            End If
                        Next
                        Me.Notes = New SortedDictionary(Of Integer, sNote)
                        Me.NoteGUIs = New SortedDictionary(Of Integer, fNote)
                        Dim sN As sNote = Me.NewNote
                        Me.Notes.Add(0, sN)
                        Dim fN As New fNote
                        fN.Note = sN
                        fN.txNoteRT.Text = sN.Content
                        fN.iKey = 0
                        fN.LicenseLocked = (Me.iLicLevel <> 1)

                        fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                        Me.NoteGUIs.Add(0, fN)

                        Me.NoteGUIs(0).Location = Me.Notes(0).Location
                        Me.NoteGUIs(0).Show()
                        Me.NoteGUIs(0).SyncGUI()
                        Me.NoteGUIs(0).SynchTextBox()
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try

                Case TNoteCommand.tAddNew
                    ' Hard limit of 50 notes, counting notes that have no open window.
                    If (Me.Notes.Count >= 50) Then
                        MsgBox("Notes Count Limit" + vbCrLf + vbCrLf + "You have reached the 50 notes limit. Please delete some of your old notes (or reuse them).", vbInformation + vbOKOnly, "NOTES COUNT LIMIT")
                        Return False
                    End If
                    ' The new note copies placement, colour, font and flags from the note that
                    ' sent the command, if iKey names one.
                    Dim sN As sNote = Me.NewNote(iKey)
                    ' Probes upward from the count for a free key. With keys {0, 1, 3} the count 3
                    ' is taken, so the new note gets key 4.
                    Dim iCkey As Integer = Me.Notes.Count
                    Do While Me.Notes.ContainsKey(iCkey)
                        iCkey += 1
                    Loop
                    Me.Notes.Add(iCkey, sN)

                    Dim fN As New fNote
                    fN.Note = sN
                    fN.txNoteRT.Text = sN.Content
                    fN.iKey = iCkey
                    fN.Location = Me.Notes(iCkey).Location
                    fN.LicenseLocked = (Me.iLicLevel <> 1)
                    ' Only auto-size notes get NewNote's 300 x 150 size. The others keep the
                    ' window's default size.
                    If Me.Notes(iCkey).AutoSize Then
                        fN.Size = Me.Notes(iCkey).Size
                    End If
                    fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                    Me.NoteGUIs.Add(iCkey, fN)


                    Me.NoteGUIs(iCkey).Show()

                    Me.NoteGUIs(iCkey).SyncGUI()
                    Me.NoteGUIs(iCkey).SynchTextBox()

                ' The flag is set on every note, but only notes with an open window are refreshed.
                ' Others pick the flag up when tOpenNote syncs them.
                Case TNoteCommand.tTopMostAll
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.TopMost = True
                        If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                            Me.NoteGUIs(kvNote.Key).SyncGUI()
                        End If
                    Next
                    Return True

                Case TNoteCommand.tNormalAll
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.TopMost = False
                        If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                            Me.NoteGUIs(kvNote.Key).SyncGUI()
                        End If
                    Next
                    Return True

                ' Same pattern as tTopMostAll for rolling up, but this command falls through to
                ' False.
                Case TNoteCommand.tRollupAll
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.RolledUp = True
                        If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                            Me.NoteGUIs(kvNote.Key).SyncGUI()
                        End If
                    Next

                ' Only open windows are minimised. The note data is not changed.
                Case TNoteCommand.tMinimizeAll
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                            Me.NoteGUIs(kvNote.Key).WindowState = FormWindowState.Minimized
                        End If
                    Next

                ' Builds a window for a stored note that has none. If iKey is not a note at all,
                ' the NoteGUIs lookup below throws and the command returns False.
                Case TNoteCommand.tOpenNote
                    If (Me.Notes.ContainsKey(iKey) And (Not Me.NoteGUIs.ContainsKey(iKey))) Then
                        Dim fN As New fNote
                        fN.LicenseLocked = (Me.iLicLevel <> 1)
                        fN.Note = Me.Notes(iKey)
                        fN.txNoteRT.Text = Me.Notes(iKey).Content
                        fN.SetDelegates(AddressOf Me.ProcCommand_Remote, AddressOf Me.CloseGUI_Remote, AddressOf Me.GetSortedKeys_Remote, AddressOf Me.GetKeyTitleRefs_Remote)
                        fN.iKey = iKey
                        fN.Location = Me.Notes(iKey).Location
                        ' Marshalled calls always unroll the note. The alarm timer also uses the
                        ' default and unrolls it.
                        If (bForceUnRolled) Then fN.Note.RolledUp = False
                        Me.NoteGUIs.Add(iKey, fN)
                    End If
                    Dim fN2 As fNote = Me.NoteGUIs(iKey)

                    If (fN2.WindowState = FormWindowState.Minimized) Then
                        fN2.WindowState = FormWindowState.Normal
                    End If
                    If (bForceUnRolled) Then fN2.Note.RolledUp = False
                    fN2.Show()
                    fN2.SyncGUI()
                    fN2.SynchTextBox()
                    fN2.Focus()
                    Return True

                ' Clears RolledUp on every note and refreshes the open windows, falling through to
                ' False.
                Case TNoteCommand.tRestoreAll
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.RolledUp = False
                        If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                            Me.NoteGUIs(kvNote.Key).SyncGUI()
                        End If
                    Next
                Case TNoteCommand.tSyncFonts
                    ' A copy of the source note's font is applied to the other notes as a new Font
                    ' each, so no two notes share one Font object.
                    Dim fLike As New Font(Me.Notes(iKey).Font.Name, Me.Notes(iKey).Font.Size, Me.Notes(iKey).Font.Style)
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        If (kvNote.Key <> iKey) Then
                            kvNote.Value.Font = New Font(fLike.Name, fLike.Size, fLike.Style)
                            If Me.NoteGUIs.ContainsKey(kvNote.Key) Then
                                Me.NoteGUIs(kvNote.Key).SyncGUI()
                            End If
                        End If
                    Next
                    Me.NoteGUIs(iKey).Focus()
                    Return True

                ' Every window except the caller's is hidden. The note data and dictionaries are
                ' unchanged.
                Case TNoteCommand.tHideAll
                    For Each kvNote As KeyValuePair(Of Integer, fNote) In Me.NoteGUIs
                        If kvNote.Key <> iKey Then
                            kvNote.Value.Hide()
                        End If
                    Next

                Case TNoteCommand.tRunAtStart
                    ' The result of SetStartUp is stored in every note's RunAtStartup, so after a
                    ' failed change the notes record False.
                    Dim bRAS As Boolean = SetStartUp(True)
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.RunAtStartup = bRAS
                    Next
                Case TNoteCommand.tDontRunAtStart
                    Dim bRAS As Boolean = SetStartUp(False)
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.RunAtStartup = bRAS
                    Next
                Case TNoteCommand.tShowTips
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.ShowTips = True
                    Next
                Case TNoteCommand.tHideTips
                    For Each kvNote As KeyValuePair(Of Integer, sNote) In Me.Notes
                        kvNote.Value.ShowTips = False
                    Next
                Case TNoteCommand.tStopAlarmProcess
                    Me.tmrAlarmMaster.Enabled = False
                Case TNoteCommand.tStartAlarmProcess
                    ' The first tick comes after 2 seconds. The tick handler then sets the
                    ' interval to 30 seconds.
                    Me.tmrAlarmMaster.Interval = 2000
                    Me.tmrAlarmMaster.Enabled = True
                Case TNoteCommand.tOpenUri_gs
                    'DoNothing
                Case TNoteCommand.tAbout
                    'DoNothing
                Case TNoteCommand.tStopSound
                    SoundStop()
                Case TNoteCommand.tRunAtStartup
                    ' Reports whether a start-up shortcut or registry entry exists, without
                    ' changing anything.
                    Return StartupON()

                Case Else
                    ' DoNothing
            End Select
            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Signature for marshalling the date-ordered key list.
    ''' </summary>
    Public Delegate Function _GetSortedKeys(ByVal iKey As Integer) As SortedDictionary(Of Long, Integer)
    ''' <summary>
    ''' Same marshalling pattern as ProcCommand_Remote. A failure gives an empty dictionary instead
    ''' of an exception.
    ''' </summary>
    Friend Function GetSortedKeys_Remote(ByVal iKey As Integer) As SortedDictionary(Of Long, Integer)
        Try
            If (Me.InvokeRequired) Then
                Dim gsk As New _GetSortedKeys(AddressOf Me.GetSortedKeys_Local)

                Return Me.Invoke(gsk, {iKey})
            Else
                Return Me.GetSortedKeys_Local(iKey)
            End If
        Catch ex As Exception
            Return New SortedDictionary(Of Long, Integer)
        End Try
    End Function
    ''' <summary>
    ''' Lists every note except iKey, keyed by UpdatedDate ticks, so iterating the result gives note
    ''' keys from oldest to newest update.
    ''' </summary>
    Private Function GetSortedKeys_Local(ByVal iKey As Integer) As SortedDictionary(Of Long, Integer)
        Try
            Dim cNotes As SortedDictionary(Of Long, Integer) = New SortedDictionary(Of Long, Integer)
            For Each kvN As KeyValuePair(Of Integer, sNote) In Me.Notes
                If (iKey <> kvN.Key) Then
                    ' Notes updated at the same moment get the next free, earlier tick.
                    Dim lTicks As Long = kvN.Value.UpdatedDate.Ticks
                    ' Two notes with the same tick value T get T and T - 1, so neither is lost and
                    ' the earlier-listed one sorts last.
                    Do While cNotes.ContainsKey(lTicks)
                        lTicks -= 1
                    Loop
                    cNotes.Add(lTicks, kvN.Key)
                End If
            Next
            Return cNotes
        Catch ex As Exception
            Return New SortedDictionary(Of Long, Integer)
        End Try

    End Function

    ''' <summary>
    ''' Signature for marshalling the note title list.
    ''' </summary>
    Public Delegate Function _GetKeyTitleRefs(ByVal iKey As Integer) As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Marshals to the form's thread. A failure gives an empty dictionary.
    ''' </summary>
    Friend Function GetKeyTitleRefs_Remote(ByVal iKey As Integer) As Dictionary(Of Integer, String)
        Try
            If (Me.InvokeRequired) Then
                Dim gk As New _GetKeyTitleRefs(AddressOf Me.GetKeyTitleRefs_Local)

                Return CType(Me.Invoke(gk, {iKey}), Dictionary(Of Integer, String))
            Else
                Return Me.GetKeyTitleRefs_Local(iKey)
            End If
        Catch ex As Exception
            Return New Dictionary(Of Integer, String)
        End Try
    End Function
    ''' <summary>
    ''' Returns MenuTitle for every note, including iKey's, unlike GetSortedKeys_Local.
    ''' </summary>
    Private Function GetKeyTitleRefs_Local(ByVal iKey As Integer) As Dictionary(Of Integer, String)
        Try
            Dim cNoteTitles As New Dictionary(Of Integer, String)
            For Each kvN As KeyValuePair(Of Integer, sNote) In Me.Notes
                cNoteTitles.Add(kvN.Key, kvN.Value.MenuTitle)
            Next
            Return cNoteTitles
        Catch ex As Exception
            Return New Dictionary(Of Integer, String)
        End Try
    End Function

    Public Delegate Function _UpdateNote(ByVal tNote As sNote) As Boolean

    ''' <summary>
    ''' Builds an unsaved note. With a valid iKey, it is placed at 66% across and 25% down that
    ''' note's ScreenArea and inherits its settings, with the next colour in its sequence. Otherwise
    ''' it uses the same fractions of the primary working area.
    ''' </summary>
    Private Function NewNote(Optional ByVal iKey As Integer = -1) As sNote
        Dim nN As New sNote
        Try
            If ((iKey > -1) AndAlso (Not IsNothing(Me.Notes)) AndAlso Me.Notes.ContainsKey(iKey)) Then
                ' For a ScreenArea of (0, 0, 1920, 1040) this gives (1267, 260).
                nN.Location = New Point(Me.Notes(iKey).ScreenArea.X + CInt(Me.Notes(iKey).ScreenArea.Width * 0.66), Me.Notes(iKey).ScreenArea.Y + CInt(Me.Notes(iKey).ScreenArea.Height * 0.25))
                nN.TopMost = Me.Notes(iKey).TopMost
                nN.AutoSize = Me.Notes(iKey).AutoSize
                nN.BackColor = Me.Notes(iKey).NextColor
                nN.WordWrap = Me.Notes(iKey).WordWrap
                nN.ShowTips = Me.Notes(iKey).ShowTips
                ' A new Font is built, so the two notes never share one Font object.
                nN.Font = New Font(Me.Notes(iKey).Font.Name, Me.Notes(iKey).Font.Size, Me.Notes(iKey).Font.Style)
            Else
                nN.Location = New Point(Screen.PrimaryScreen.WorkingArea.X + CInt(Screen.PrimaryScreen.WorkingArea.Width * 0.66), Screen.PrimaryScreen.WorkingArea.Y + CInt(Screen.PrimaryScreen.WorkingArea.Height * 0.25))
                nN.TopMost = True
                nN.AutoSize = True
                nN.WordWrap = True
            End If
            ' Auto-size notes start at 300 x 150 and the others at 400 x 400.
            If nN.AutoSize Then
                nN.Size = New System.Drawing.Size(300, 150)
            Else
                nN.Size = New System.Drawing.Size(400, 400)
            End If
            nN.CreationDate = Now()
            nN.UpdatedDate = Now()

            Return nN
        Catch ex As Exception
            ' If anything fails, a bare sNote with its own defaults is returned, so callers always
            ' get an object.
            Return New sNote
        End Try
    End Function

    Public Delegate Sub _CloseGUI(ByVal iKey As Integer)
    ''' <summary>
    ''' Marshals a window close onto the form's thread. Exceptions are swallowed, so callers never
    ''' see a failure.
    ''' </summary>
    Friend Sub CloseGUI_Remote(ByVal iKey As Integer)
        Try
            If Me.InvokeRequired Then
                Dim cg As New _CloseGUI(AddressOf Me.CloseGUI_Local)
                Me.Invoke(cg, {iKey})
            Else
                Me.CloseGUI_Local(iKey)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Closes one window, or all windows when iKey is -1, and then saves. The note data stays in
    ''' Notes, so a closed note can be reopened with tOpenNote.
    ''' </summary>
    Friend Sub CloseGUI_Local(ByVal iKey As Integer)
        Try

            Select Case iKey
                Case -1
                    For Each fN As fNote In Me.NoteGUIs.Values
                        fN.Close()
                        fN.Dispose()
                    Next
                    Me.NoteGUIs = New SortedDictionary(Of Integer, fNote)
                Case Else
                    If Me.NoteGUIs.ContainsKey(iKey) Then
                        Me.NoteGUIs(iKey).Close()
                        Me.NoteGUIs(iKey).Dispose()
                        Me.NoteGUIs.Remove(iKey)
                    End If
            End Select
            Dim sNotesStorePath As String = Me.ApplicationDataPath + "\sNotes.bin"

            ' Saves every non-blank note from Notes, open or not, renumbered from 0. ReadNotes
            ' relies on key 0 being present in any non-empty file.
            Dim cNotesS As New SortedDictionary(Of Integer, sNote)
            For Each sN As sNote In Me.Notes.Values
                If sN.Content.Trim.Length > 0 Then
                    cNotesS.Add(cNotesS.Count, sN)
                End If
            Next
            Me.SaveNotes(cNotesS, sNotesStorePath)
            ' When no window is still visible, the form closes. Closing all windows with -1 leaves
            ' NoteGUIs empty, so this always closes the form.
            Dim bAllHidden As Boolean = True
            For Each nG As fNote In Me.NoteGUIs.Values
                bAllHidden = (bAllHidden And (Not nG.Visible))
            Next
            If bAllHidden Then

                Me.Close()

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shrinks fonts on a control tree for high-DPI or 800-pixel-wide screens. A working height
    ''' under 700 throws "225", which the Catch rethrows to the caller.
    ''' </summary>
    Friend Sub AdjustFonts(ByVal oCtrl As Control)
        Try
            Dim bIs800Wide As Boolean
            Dim pRes As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea

            Dim g As Graphics = Me.CreateGraphics

            If pRes.Height < 700 Then
                Throw New System.ApplicationException("225")
            End If
            ' True when the horizontal DPI is above 96 or the working area is exactly 800 pixels
            ' wide.
            bIs800Wide = (g.DpiX > 96) Or (pRes.Width = 800)
            g.Dispose()
            If bIs800Wide Then

                Dim lblSample As New Label
                Dim chbSample As New CheckBox
                Dim cmbSample As New ComboBox
                Dim llSample As New LinkLabel
                Dim rbSample As New RadioButton
                Dim btnSample As New Button
                Dim dtpSample As New DateTimePicker
                Dim txtBx As New TextBox
                Dim grpB As New GroupBox
                Dim rtBx As New RichTextBox
                For Each oCntl As Control In oCtrl.Controls
                    Try
                        If Not (oCntl.Name.ToLower.StartsWith("sbar")) Then
                            ' Types are compared by full type name, so only these exact types
                            ' match and subclasses are left alone. Listed types lose 1.25 pt and
                            ' buttons lose 2 pt.
                            If (oCntl.GetType.ToString = lblSample.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = chbSample.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = cmbSample.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = rbSample.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = grpB.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = txtBx.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = rtBx.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = llSample.GetType.ToString) _
                            OrElse (oCntl.GetType.ToString = dtpSample.GetType.ToString) Then
                                oCntl.Font = New Font(oCntl.Font.Name, oCntl.Font.Size - 1.25!, oCntl.Font.Style)
                            Else
                                If (oCntl.GetType.ToString = btnSample.GetType.ToString) Then
                                    oCntl.Font = New Font(oCntl.Font.Name, oCntl.Font.Size - 2, oCntl.Font.Style)
                                End If
                            End If
                            ' Child controls are handled by recursion, but only inside controls
                            ' whose names do not start with sbar.
                            If (oCntl.HasChildren) Then

                                Me.AdjustFonts(oCntl)
                            End If
                        End If
                        ' Status strips named sbarstri... skip the general rule and shrink each
                        ' item by 1 pt instead.
                        If oCntl.Name.ToLower.StartsWith("sbarstri") Then
                            Try
                                For Each oItm As ToolStripItem In (CType(oCntl, StatusStrip).Items)
                                    oItm.Font = New Font(oItm.Font.Name, oItm.Font.Size - 1, oItm.Font.Style)
                                Next
                            Catch ex As Exception
                            End Try
                        End If


                    Catch ex As Exception
                    End Try
                Next
            End If
        Catch ex As Exception
            ' The marker message separates the screen-height failure, which is passed up, from
            ' other failures, which are only shown.
            If ex.Message = "225" Then
                Throw ex
            Else
                MsgBox(ex.Message + " (268)")
            End If
        End Try

    End Sub

#Region " STARTUP FUNCTIONS "

    ''' <summary>
    ''' Start-up counts as on if either the shortcut in the user's Startup folder or the value in
    ''' the machine Run key exists.
    ''' </summary>
    Private Function StartupON() As Boolean
        Try
            Dim bIsON As Boolean = False

            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\" + Application.ProductName + ".lnk"
            bIsON = File.Exists(sPath)
            Dim b64bitOs As Boolean = System.Environment.Is64BitOperatingSystem
            bIsON = (bIsON Or modCommon.RegVelueExists(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, "SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run\\", Application.ProductName, b64bitOs))

            Return bIsON
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Adding removes any shortcut first, then tries the registry, and uses a shortcut only if the
    ''' registry write fails. It then reports the resulting state. Removing clears both and returns
    ''' True regardless of the outcome.
    ''' </summary>
    Private Function SetStartUp(ByVal bAdd As Boolean) As Boolean

        Try
            If (bAdd) Then
                RemoveFromStartupFolder()
                If Not AddRegistryStartup() Then
                    AddToStartupFolder()

                End If
                Return StartupSet()
            Else
                RemoveFromStartupFolder()
                RemoveRegistrystartup()
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function
    Private Function AddToStartupFolder() As Boolean

        'Adds Shortcut to application file in Windows Start-up folder.

        Try
            ' Uses the WScript.Shell COM object to write the .lnk file. Success is judged by the
            ' file existing afterwards.
            Dim shell As IWshRuntimeLibrary.WshShell = CType(CreateObject("WScript.Shell"), _
                          IWshRuntimeLibrary.WshShell)

            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\" + Application.ProductName + ".lnk"

            Dim shortcut As IWshRuntimeLibrary.WshShortcut = CType(shell.CreateShortcut(sPath), _
                   IWshRuntimeLibrary.WshShortcut)

            shortcut.TargetPath = Application.ExecutablePath
            shortcut.Save()
            shell = Nothing
            shortcut = Nothing
            Return File.Exists(sPath)
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns True when no shortcut exists afterwards, including when none existed before.
    ''' </summary>
    Private Function RemoveFromStartupFolder() As Boolean

        Try
            Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\" + Application.ProductName + ".lnk"
            If File.Exists(sPath) Then
                File.Delete(sPath)
            End If
            Return Not File.Exists(sPath)
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns modCommon.RegValueWrite's result unchanged, passing along whether the OS is 64-bit.
    ''' </summary>
    Private Function AddRegistryStartup() As Boolean
        Try
            Dim b64bitOs As Boolean = System.Environment.Is64BitOperatingSystem
            Return modCommon.RegValueWrite(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, "SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", Application.ProductName, Application.ExecutablePath, (b64bitOs))

        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Returns modCommon.RegValueRemove's result unchanged.
    ''' </summary>
    Private Function RemoveRegistrystartup() As Boolean
        Try
            Dim b64bitOs As Boolean = System.Environment.Is64BitOperatingSystem
            Return modCommon.RegValueRemove(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, "SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", Application.ProductName, (b64bitOs))
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Re-reads both start-up locations after a change, so SetStartUp reports the real state.
    ''' </summary>
    Private Function StartupSet() As Boolean
        Try
            Dim bExists As Boolean = False
            Dim b64bitOs As Boolean = System.Environment.Is64BitOperatingSystem
            bExists = (modCommon.RegVelueExists(modCommon.RegistryRootKeys.HKEY_LOCAL_MACHINE, "SOFTWARE\\Microsoft\\Windows\\CurrentVersion\\Run", Application.ProductName, (b64bitOs)))


            bExists = (bExists Or File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Startup) + "\" + Application.ProductName + ".lnk"))

            Return bExists
        Catch ex As Exception
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Maps the license object to 1 (usable) or 0 (locked). A full license gives 1. A trial keeps a
    ''' 20-day margin: DaysLeft of 20 or less locks, 21 or 22 warns with DaysLeft - 20 days
    ''' remaining, and 23 or more passes silently. Any other type, or any exception, gives 0.
    ''' </summary>
    Friend Function ValidateLicense() As Integer
        Try
            oLicense = New velbeVel.clsVelbeVel(sRegKeyRoot, sAppDataPath, "", "")
            Dim iLvl As Integer = oLicense.LicenseType

            Dim bDisplayMessage As Boolean = False
            Select Case iLvl
                Case 1      ' full version
                Case 3      ' trial
                    If (oLicense.DaysLeft <= 20) Then
                        iLvl = 0
                    Else
                        Select Case (oLicense.DaysLeft)
                            Case Is < 23
                                ' only show alert for the last 3 days
                                MsgBox("Temporary License Expires Soon" + vbCrLf + vbCrLf + "Your temporary license expires in " + (oLicense.DaysLeft - 20).ToString + " days" + vbCrLf + "Please purchase the license and register to activate the license key.")
                            Case Else
                                ' nothing
                        End Select
                        iLvl = 1
                    End If
                Case Else
                    iLvl = 0
            End Select

            If iLvl = 0 Then
            End If
            Return iLvl
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' For each note whose alarm is on and overdue, opens and unrolls its window and starts that
    ''' window's own alarm timer once. Sound plays only on the tick that starts that timer, so later
    ''' ticks do not restart it.
    ''' </summary>
    Private Sub tmrAlarmMaster_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAlarmMaster.Tick
        Try
            For Each kvN As KeyValuePair(Of Integer, sNote) In Me.Notes
                Dim bPlaySound As Boolean = True
                With kvN.Value
                    If .Alarm.IsON Then
                        If (.Alarm.NextAlarm < Now()) Then
                            Me.ProcCommand_Local(TNoteCommand.tOpenNote, kvN.Key)
                            If Not Me.NoteGUIs(kvN.Key).tmrAlarm.Enabled Then
                                Me.NoteGUIs(kvN.Key).tmrAlarm.Enabled = True
                                Me.NoteGUIs(kvN.Key).Note.TopMost = True
                                Me.NoteGUIs(kvN.Key).SyncGUI()
                            Else
                                bPlaySound = False
                            End If
                            ' Sound needs PlaySound set and a non-empty file name. The window's
                            ' Note is checked, which is the same object opened from Notes.
                            If (bPlaySound AndAlso
                                Me.NoteGUIs(kvN.Key).Note.Alarm.IsON AndAlso Me.NoteGUIs(kvN.Key).Note.Alarm.PlaySound AndAlso
                                Me.NoteGUIs(kvN.Key).Note.Alarm.SoundFile.Length > 0) Then


                                SoundAlarm(Me.NoteGUIs(kvN.Key).Note.Alarm.SoundFile, kvN.Key)
                            End If

                        End If
                    End If
                End With
            Next
            ' Returns the interval to 30 seconds after the 2-second start set by
            ' tStartAlarmProcess.
            If (Me.tmrAlarmMaster.Interval <> 30000) Then
                Me.tmrAlarmMaster.Interval = 30000 'reset timer -- just in case.... 
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Created once on first use. Manual load and unload behaviour lets Play and Stop control
    ''' playback directly. MediaEnded is wired to playFinished, which does nothing.
    ''' </summary>
    Public ReadOnly Property MediaPlayer() As System.Windows.Controls.MediaElement
        Get
            If IsNothing(Me.mElement) Then
                Me.mElement = New System.Windows.Controls.MediaElement
                AddHandler Me.mElement.MediaEnded, AddressOf playFinished
                Me.mElement.LoadedBehavior = Windows.Controls.MediaState.Manual
                Me.mElement.UnloadedBehavior = Windows.Controls.MediaState.Manual
            End If
            Return Me.mElement
        End Get
    End Property

    Private Sub playFinished(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private mElement As System.Windows.Controls.MediaElement

    ''' <summary>
    ''' Plays an alarm sound and marks which window owns it. Any failure, including a missing file,
    ''' is swallowed and nothing plays.
    ''' </summary>
    Friend Sub SoundAlarm(ByVal sFile As String, ByVal iSKey As Integer)
        Try

            Dim sFullPath As String

            ' The nine bundled names are matched without regard to case and resolved into the
            ' shared folder. Any other value is used as a full path.
            Select Case sFile.ToLower
                Case "Default.mp3".ToLower, "Railroad Crossing.mp3".ToLower, "Rooster.mp3".ToLower, "Ship Bell.mp3".ToLower, "Siren.mp3".ToLower, "Sunday Church.mp3".ToLower, "Tornado Siren.mp3".ToLower, "Whistling.mp3".ToLower, "Woop Woop.mp3".ToLower
                    sFullPath = Me.ApplicationDataPath + "\" + sFile
                Case Else
                    sFullPath = sFile
            End Select

            If (sFullPath.Trim.Length = 0) OrElse Not (File.Exists(sFullPath)) Then
                Throw New ArgumentException("Invalid sound file path (840)")
            End If

            ' Backslashes are turned into forward slashes before the path is made into a Uri.
            Me.MediaPlayer.Source = New System.Uri(sFullPath.Replace("\", "/"))
            Me.MediaPlayer.Play()


            ' Only the window whose note raised the alarm gets bMutable set. Every other window
            ' has it cleared.
            For Each fN As fNote In Me.NoteGUIs.Values
                fN.bMutable = (fN.iKey = iSKey)
            Next


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stops playback and clears bMutable on every window, so no window keeps owning a sound.
    ''' </summary>
    Private Sub SoundStop()
        Try
            Me.MediaPlayer.Stop()
            For Each fN As fNote In Me.NoteGUIs.Values
                fN.bMutable = (False)
            Next


        Catch ex As Exception
        End Try
    End Sub

End Class
