Namespace My

    ''' <summary>
    ''' The start: snDash, the hidden dashboard, is the main form; the program ends when it closes.
    ''' </summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Sticky_Notes.My.Forms.snDash
        End Sub

    End Class

End Namespace
