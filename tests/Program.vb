''' <summary>Starts the program the way My.Application does, for the tests.</summary>
Public Module Program

    Public ReadOnly NotesFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "cylaZa", "StickyNotes", "sNotes.bin")

    ''' <summary>Shows snDash (its Load checks the licence and opens the notes), answering the tip of the day.</summary>
    Public Function Start() As snDash
        If IO.File.Exists(NotesFile) Then IO.File.Delete(NotesFile)
        OnDialog(Of tipScreen)(Sub(t) t.DialogResult = DialogResult.Cancel)
        Dim d As snDash = Sticky_Notes.My.Forms.snDash
        d.Show()
        Pump()
        Return d
    End Function

    ''' <summary>
    ''' Starts, then goes behind the licence check by the test's own call: the licensed level, and the
    ''' locked note replaced by a new one, as Register does after a licence is accepted.
    ''' </summary>
    Public Function StartLicensed(ByRef d As snDash) As fNote
        d = Start()
        d.iLicLevel = 1
        d.ProcCommand_Local(TNoteCommand.tCloseNote, 0)
        Pump()
        Return d.NoteGUIs.Values.Single()
    End Function

End Module

''' <summary>Calls a member that the program keeps private, as its own handlers do.</summary>
Public Module Hidden

    Public Function [Call](ByVal o As Object, ByVal sName As String, ParamArray aArgs As Object()) As Object
        Return o.GetType().GetMethod(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(o, aArgs)
    End Function

End Module
