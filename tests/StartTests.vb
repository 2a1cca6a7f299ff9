''' <summary>
''' Checks two effects of an unlicensed start: it shows a single locked, read-only note with its buy
''' and unlock pictures, and it copies built-in sounds from the per-user folder into the shared data
''' folder. Each body runs on the one UI thread through UI.Run, and Start deletes the notes file
''' first.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub UnlicensedStartShowsOneLockedNote()
        UI.Run(Sub()
                   Dim d As snDash = Start()
                   Assert.Equal(0, d.iLicLevel)
                   Dim f As fNote = d.NoteGUIs.Values.Single()
                   Assert.True(f.Visible)
                   Assert.True(f.LicenseLocked)
                   Assert.True(f.txNoteRT.ReadOnly)
                   Assert.StartsWith("Invalid License Key", f.txNoteRT.Text)
                   Assert.True(f.picBuy.Visible AndAlso f.picUnLock.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartCopiesTheBuiltInSoundsThatAreThere()
        UI.Run(Sub()
                   Dim sRef As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "cylaZa", "SNotes")
                   Dim sData As String = IO.Path.GetDirectoryName(NotesFile)
                   IO.Directory.CreateDirectory(sRef)
                   IO.Directory.CreateDirectory(sData)
                   For Each s As String In {"Ship Bell.mp3", "Whistling.mp3"}
                       ' Clearing both sounds first means any file found afterwards was copied by
                       ' this start; File.Delete raises nothing for an absent file.
                       IO.File.Delete(IO.Path.Combine(sData, s))
                   Next
                   IO.File.WriteAllText(IO.Path.Combine(sRef, "Ship Bell.mp3"), "bell")
                   Start()
                   Assert.Equal("bell", IO.File.ReadAllText(IO.Path.Combine(sData, "Ship Bell.mp3")))
                   ' Only Ship Bell was given a source file, so Whistling staying absent shows
                   ' that a missing sound is skipped.
                   Assert.False(IO.File.Exists(IO.Path.Combine(sData, "Whistling.mp3")))
                   IO.File.Delete(IO.Path.Combine(sRef, "Ship Bell.mp3"))
               End Sub)
    End Sub

End Class
