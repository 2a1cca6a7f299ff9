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

End Class
