' Lets the user pick an alarm sound from nine built-in files or a custom file, and preview any of
' them before accepting. The choice lives on the shared oAlarm object: SoundFile holds the
' selection and LastCutomSource remembers the last custom path, and SyncOpt redraws the option
' images after each change. All previews go through one WPF MediaElement created at load. bPaused
' together with the file name of its current Source decides what each play button shows and does
' on click, hover, press and leave. The OK and cancel images stop any preview and set
' DialogResult, and dragging the header label moves the form.
Imports System.IO
Public Class picSound

	''' <summary>
	''' Alarm whose SoundFile and LastCutomSource this dialog reads and writes directly. It must be
	''' assigned before the form loads, because the Load handler calls SyncOpt, which reads both
	''' properties.
	''' </summary>
	Friend oAlarm As clsAlarm
	' 5/31/2014
	' Audio Playing
	Private mElement As System.Windows.Controls.MediaElement
	''' <summary>
	''' True only between a PauseSound and the next ResumeSound, SoundAlarm or StopSound. With the
	''' file name of mElement.Source it picks each button's image: a loaded sound with bPaused False
	''' is playing, so its button offers pause, and when bPaused is True it offers resume.
	''' </summary>
	Private bPaused As Boolean = False
	' 
	' /Pic Movement
	Private bDrag As Boolean = False
	''' <summary>
	''' Cursor position at the press, in screen coordinates. The label moves with the form, so
	''' label-relative points would drift during a drag; screen points do not.
	''' </summary>
	Private pntMStart As System.Drawing.Point
	''' <summary>
	''' Form location at the press; each move adds the cursor's total travel since the press to this
	''' point.
	''' </summary>
	Private pntFStart As System.Drawing.Point

	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()
		' The header's MouseDown handler is attached here rather than by a Handles clause, so
		' dragging cannot start without this line.
		AddHandler lbHead.MouseDown, AddressOf lbHead_MouseDown
	End Sub

	''' <summary>
	''' Records where a drag begins. Both points are captured together so MouseMove can place the
	''' form from total cursor travel rather than from step-by-step increments.
	''' </summary>
	Private Sub lbHead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		pntMStart = lbHead.PointToScreen(e.Location)
		pntFStart = Me.Location
		bDrag = True
	End Sub

	' 4/14/2014
	Private Sub lbHead_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseMove

		' 3/31/2014
		' Pic Move
		Try
			' Worked example: press at screen (100, 50) with the form at (300, 200). The cursor
			' moves to (130, 40), so nX is 30, nY is -10 and the form goes to (330, 190). Because
			' totals from the press are used, a missed move event does not leave the form offset.
			If bDrag = True Then
				' e.Location is relative to the label, which is itself moving, so it is converted
				' to screen coordinates before it is compared with pntMStart.
				Dim NewLoc As System.Drawing.Point = lbHead.PointToScreen(e.Location)
				Dim nX As Integer = NewLoc.X - pntMStart.X
				Me.Left = pntFStart.X + nX

				Dim nY As Integer = NewLoc.Y - pntMStart.Y
				Me.Top = pntFStart.Y + nY
			End If
		Catch ex As Exception

		End Try
		' /Pic Move
	End Sub

	''' <summary>
	''' Ends the drag on release. If bDrag stayed True, later moves over the label would keep
	''' dragging the form with no button held.
	''' </summary>
	Private Sub lbHead_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseUp
		' 3/31/2014
		' Pic Move
		Try
			' Set the bDrag flag to false to release hold on form
			bDrag = False
		Catch ex As Exception
			bDrag = False

		End Try
		' /Pic Move
	End Sub

	''' <summary>
	''' Shared by the close and cancel images. The preview is stopped first so no sound keeps
	''' playing once the Cancel result ends the dialog. Option clicks have already written to
	''' oAlarm, and nothing here restores the earlier selection.
	''' </summary>
	Private Sub picClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picClose.Click, picCancel.Click
		' 4/4/2014 created, for form closure
		' Style
		' Set mouse over
		Try
			' The sender is cast so one handler serves both images. The hover image is set because
			' the cursor is still over the button when it is clicked.
			Dim picClose As PictureBox = CType(sender, PictureBox)
			picClose.Image = My.Resources.btnCancel_XRed30_MOver
			StopSound()
			' Set the Result property of the form to allow parent to determine what happened with the form.
			Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Pressed look for both close and cancel images; the click handler then replaces it with the
	''' hover look.
	''' </summary>
	Private Sub picClose_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picClose.MouseDown, picCancel.MouseDown
		' 4/4/2014 created
		' Style
		' Set to mouse click
		Try
			Dim picClose As PictureBox = CType(sender, PictureBox)
			picClose.Image = My.Resources.btnCancel_XRed30_MClick
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Hover look for both close and cancel images while the cursor is over them.
	''' </summary>
	Private Sub picClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picClose.MouseEnter, picCancel.MouseEnter
		' 4/4/2014 created
		' Style
		' Set to mouse over
		Try
			Dim picClose As PictureBox = CType(sender, PictureBox)
			picClose.Image = My.Resources.btnCancel_XRed30_MOver
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Restores the normal look for both close and cancel images when the cursor leaves.
	''' </summary>
	Private Sub picClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picClose.MouseLeave, picCancel.MouseLeave
		' 4/4/2014 created, 
		' Style
		' Set back to original
		Try
			Dim picClose As PictureBox = CType(sender, PictureBox)
			picClose.Image = My.Resources.btnCancel_XRed30
		Catch ex As Exception

		End Try
		' /Style
	End Sub

	''' <summary>
	''' OK path: stops the preview and returns an OK result. The selection itself is not written
	''' here; it is already in oAlarm.SoundFile, put there by the option handlers or GetSoundFile.
	''' </summary>
	Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picSave.Click
		' 4/4/2014 created, for form closure
		' Style
		' Set mouse over
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image = My.Resources.btnOK_CheckGreen30_MOver
			StopSound()
			' Set the Result property of the form to allow parent to determine what happened with the form.
			Me.DialogResult = Windows.Forms.DialogResult.OK
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Pressed look for the OK image. The click handler then shows the hover look, since the cursor
	''' is still over it.
	''' </summary>
	Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picSave.MouseDown
		' 4/4/2014 created
		' Style
		' Set to mouse click
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image = My.Resources.btnOK_CheckGreen30_MClick
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Hover look for the OK image.
	''' </summary>
	Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picSave.MouseEnter
		' 4/4/2014 created
		' Style
		' Set to mouse over
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image = My.Resources.btnOK_CheckGreen30_MOver
		Catch ex As Exception

		End Try
		' /Style
	End Sub
	''' <summary>
	''' Normal look for the OK image once the cursor leaves.
	''' </summary>
	Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picSave.MouseLeave
		' 4/4/2014 created, 
		' Style
		' Set back to original
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image = My.Resources.btnOK_CheckGreen30
		Catch ex As Exception

		End Try
		' /Style
	End Sub


	''' <summary>
	''' Starts playback of a sound, replacing whatever the shared MediaElement had loaded. A name
	''' matching one of the nine built-in files, in any letter case, is looked up under
	''' snDash.ApplicationDataPath; any other value is used as a full path, as for a custom file. On
	''' success bPaused is cleared so the button handlers show pause for this sound.
	''' </summary>
	Friend Sub SoundAlarm(ByVal sFile As String)
		' 5/29/2014
		Try
			Dim sLocalRef As String
			' Both sides are lowered, so the match ignores case while sLocalRef keeps sFile's own
			' spelling. Example: "rooster.MP3" matches and becomes
			' ApplicationDataPath\rooster.MP3.
			Select Case sFile.ToLower
				Case "Default.mp3".ToLower, "Railroad Crossing.mp3".ToLower, "Rooster.mp3".ToLower, _
					 "Ship Bell.mp3".ToLower, "Siren.mp3".ToLower, "Sunday Church.mp3".ToLower, _
					 "Tornado Siren.mp3".ToLower, "Whistling.mp3".ToLower, "Woop Woop.mp3".ToLower
					' Only the bare file name is stored for built-in sounds; the folder is added
					' here each time one is played.
					sLocalRef = snDash.ApplicationDataPath & "\" & sFile

				Case Else
					sLocalRef = sFile
			End Select
			' An empty or missing file throws into this method's own Catch. Nothing plays: the
			' Catch stops the player, clears Source and shows play on every button, and the
			' exception never reaches the caller.
			If sLocalRef.Trim.Length = 0 OrElse Not File.Exists(sLocalRef) Then Throw New ArgumentException("Invalid sound file path (84)")
			' Backslashes become forward slashes before the Uri is built. The button handlers
			' later reduce this Uri's LocalPath to a file name to tell which sound is loaded.
			mElement.Source = New Uri(sLocalRef.Replace("\", "/"))
			' With LoadedBehavior set to Manual in the Load handler, playback begins only on this
			' explicit call.
			mElement.Play()
			bPaused = False
		Catch ex As Exception
			' StopSound resets bPaused and all ten play buttons. Clearing Source then makes every
			' hover, press and click handler see no loaded sound, so each button goes back to
			' offering play.
			StopSound()
			mElement.Source = Nothing
		End Try
		' 5/29/2014
	End Sub


	''' <summary>
	''' Pauses the loaded sound and records that state, so the next click on its button resumes
	''' rather than restarts.
	''' </summary>
	Friend Sub PauseSound()

		' 5/30/2014
		Try
			mElement.Pause()
			bPaused = True
		Catch ex As Exception

		End Try
		' 5/30/2014
	End Sub


	''' <summary>
	''' Continues the loaded sound and clears the flag so its button shows pause again.
	''' </summary>
	Friend Sub ResumeSound()

		' 5/30/2014
		Try
			mElement.Play()
			bPaused = False
		Catch ex As Exception

		End Try
		' 5/30/2014
	End Sub

	''' <summary>
	''' Halts playback and puts all ten play buttons back on the idle play image. Each old image is
	''' disposed before its replacement is assigned, the pattern every image swap in this form
	''' follows. Source is not cleared here; SoundAlarm's error path and playFinished clear it
	''' themselves.
	''' </summary>
	Private Sub StopSound()
		' 5/30/2014
		Try
			mElement.Stop()
			bPaused = False
			picPlay01.Image.Dispose()
			picPlay02.Image.Dispose()
			picPlay03.Image.Dispose()
			picPlay04.Image.Dispose()
			picPlay05.Image.Dispose()
			picPlay06.Image.Dispose()
			picPlay07.Image.Dispose()
			picPlay08.Image.Dispose()
			picPlay09.Image.Dispose()
			picPlayCustom.Image.Dispose()
			picPlay01.Image = My.Resources.btnPlay22
			picPlay02.Image = My.Resources.btnPlay22
			picPlay03.Image = My.Resources.btnPlay22
			picPlay04.Image = My.Resources.btnPlay22
			picPlay05.Image = My.Resources.btnPlay22
			picPlay06.Image = My.Resources.btnPlay22
			picPlay07.Image = My.Resources.btnPlay22
			picPlay08.Image = My.Resources.btnPlay22
			picPlay09.Image = My.Resources.btnPlay22
			picPlayCustom.Image = My.Resources.btnPlay22
		Catch ex As Exception

		End Try
		
	End Sub

	''' <summary>
	''' Preview toggle for the first built-in sound. If the loaded Source has this button's file
	''' name, the click pauses or resumes. Otherwise it starts this file and resets the other nine
	''' buttons, because one MediaElement serves every preview and the new sound replaces the old
	''' one.
	''' </summary>
	Private Sub picPlay01_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay01.Click
		' 5/29/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			' When nothing is loaded, sTag stays empty, matches no built-in name and leads to
			' starting playback. Only the file name is compared, so a custom file named
			' Default.mp3 in another folder also counts as this button's sound.
			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Default.mp3".ToLower
					' Paused: the button switches to the pause image and the sound plays again.
					' Playing: it switches to resume and pauses. The hover variants are used
					' because the cursor is over the button.
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If

				Case Else
					' The pause image is set before SoundAlarm runs. If SoundAlarm fails, its
					' Catch calls StopSound, which resets all ten buttons, this one included. The
					' clicked button then ends up showing play and no sound is heard.
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Default.mp3")

					' The other nine are reset because this sound replaces any other preview; this
					' button is left out so its pause image stays.
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Pressed look for the first play button, chosen by the same state test as its click: resume
	''' when its sound is paused, pause when it is playing, plain play otherwise. MouseDown fires
	''' before Click, so this image shows only until the click handler swaps it.
	''' </summary>
	Private Sub picPlay01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
	  Handles picPlay01.MouseDown
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Default.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select

		Catch ex As Exception

		End Try

	End Sub


	''' <summary>
	''' Pressed look for the second play button. This handler refers to picPlay02 by name instead of
	''' through sender; since it handles only that control, the effect is the same.
	''' </summary>
	Private Sub picPlay02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picPlay02.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Railroad Crossing.mp3".ToLower
					If bPaused Then
						picPlay02.Image.Dispose()
						picPlay02.Image = My.Resources.btnResume22_MClick
					Else
						picPlay02.Image.Dispose()
						picPlay02.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					picPlay02.Image.Dispose()
					picPlay02.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Hover look for the first play button, using the same three-way state test as its click and
	''' press handlers.
	''' </summary>
	Private Sub picPlay01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay01.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Default.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select

		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Resting look when the cursor leaves: resume or pause without the hover variant for the
	''' loaded sound, plain play in every other state.
	''' </summary>
	Private Sub picPlay01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay01.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Default.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Redraws the ten option images from oAlarm.SoundFile so that one option is checked, or none
	''' when the value is neither a built-in name nor an existing file. It then enables the custom
	''' play button only when LastCutomSource names an existing file. Every option handler and
	''' GetSoundFile call this after changing oAlarm.
	''' </summary>
	Friend Sub SyncOpt()

		' 5/29/2014
		Try
			' All ten old images are disposed up front because every branch below assigns a new
			' image to each of them.
			picSound01.Image.Dispose()
			picSound02.Image.Dispose()
			picSound03.Image.Dispose()
			picSound04.Image.Dispose()
			picSound05.Image.Dispose()
			picSound06.Image.Dispose()
			picSound07.Image.Dispose()
			picSound08.Image.Dispose()
			picSound09.Image.Dispose()
			picCustom.Image.Dispose()
			' Reset selection
			Select Case oAlarm.SoundFile.ToLower
				Case "Default.mp3".ToLower
					picSound01.Image = My.Resources.optButtonChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Railroad Crossing.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Rooster.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Ship Bell.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Siren.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Sunday Church.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Tornado Siren.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Whistling.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonChecked
					picSound09.Image = My.Resources.optButtonUnChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				Case "Woop Woop.mp3".ToLower
					picSound01.Image = My.Resources.optButtonUnChecked
					picSound02.Image = My.Resources.optButtonUnChecked
					picSound03.Image = My.Resources.optButtonUnChecked
					picSound04.Image = My.Resources.optButtonUnChecked
					picSound05.Image = My.Resources.optButtonUnChecked
					picSound06.Image = My.Resources.optButtonUnChecked
					picSound07.Image = My.Resources.optButtonUnChecked
					picSound08.Image = My.Resources.optButtonUnChecked
					picSound09.Image = My.Resources.optButtonChecked
					picCustom.Image = My.Resources.optButtonUnChecked
					txFilePath.Enabled = False
				' Any other value is taken as a custom path. A path to an existing file checks
				' picCustom and shows only its file name in txFilePath; an empty value or a
				' missing file checks nothing and clears the text.
				Case Else
					If oAlarm.SoundFile.Length > 0 AndAlso File.Exists(oAlarm.SoundFile) Then
						picCustom.Image = My.Resources.optButtonChecked
						picSound01.Image = My.Resources.optButtonUnChecked
						picSound02.Image = My.Resources.optButtonUnChecked
						picSound03.Image = My.Resources.optButtonUnChecked
						picSound04.Image = My.Resources.optButtonUnChecked
						picSound05.Image = My.Resources.optButtonUnChecked
						picSound06.Image = My.Resources.optButtonUnChecked
						picSound07.Image = My.Resources.optButtonUnChecked
						picSound08.Image = My.Resources.optButtonUnChecked
						picSound09.Image = My.Resources.optButtonUnChecked
						txFilePath.Text = System.IO.Path.GetFileName(oAlarm.SoundFile)
						picPlayCustom.Enabled = True
						picPlayCustom.Image.Dispose()
						picPlayCustom.Image = My.Resources.btnPlay22
					Else
						picCustom.Image = My.Resources.optButtonUnChecked
						picSound01.Image = My.Resources.optButtonUnChecked
						picSound02.Image = My.Resources.optButtonUnChecked
						picSound03.Image = My.Resources.optButtonUnChecked
						picSound04.Image = My.Resources.optButtonUnChecked
						picSound05.Image = My.Resources.optButtonUnChecked
						picSound06.Image = My.Resources.optButtonUnChecked
						picSound07.Image = My.Resources.optButtonUnChecked
						picSound08.Image = My.Resources.optButtonUnChecked
						picSound09.Image = My.Resources.optButtonUnChecked
						txFilePath.Text = ""
					End If
			End Select


			' Decided from LastCutomSource, not from the checked option. The custom file can
			' therefore be previewed while a built-in sound is selected, and the button is
			' disabled, with the greyed image, when no remembered custom file exists.
			picPlayCustom.Enabled =  _
			(oAlarm.LastCutomSource.Trim.Length > 0 AndAlso File.Exists(oAlarm.LastCutomSource))
			picPlayCustom.Image.Dispose()
			' The old custom play image was disposed just above, so one of these two assignments
			' must follow before the control repaints.
			If picPlayCustom.Enabled Then
				picPlayCustom.Image = My.Resources.btnPlay22
			Else
				picPlayCustom.Image = My.Resources.btnPlay22_Disabled
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub

	''' <summary>
	''' Shared by the first option image and its label. Only a real change writes oAlarm.SoundFile
	''' and redraws, so clicking the option that is already checked does nothing; with the
	''' case-insensitive test, "DEFAULT.MP3" counts as already selected.
	''' </summary>
	Private Sub picSound01_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles lbSound01.Click, picSound01.Click

		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Default.mp3".ToLower Then
				' Stores the bare file name; SoundAlarm adds the ApplicationDataPath folder
				' whenever a built-in name is played.
				oAlarm.SoundFile = "Default.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub

	''' <summary>
	''' Selects the second built-in sound. Selecting neither starts nor stops a preview; playback
	''' stays under the play buttons' control.
	''' </summary>
	Private Sub picSound02_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles lbSound02.Click, picSound02.Click

		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Railroad Crossing.mp3".ToLower Then
				oAlarm.SoundFile = "Railroad Crossing.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the third built-in sound; same change test and redraw as the other options.
	''' </summary>
	Private Sub picSound03_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles lbSound03.Click, picSound03.Click

		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Rooster.mp3".ToLower Then
				oAlarm.SoundFile = "Rooster.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the fourth built-in sound; the label and option image share this handler.
	''' </summary>
	Private Sub picSound04_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles lbSound04.Click, picSound04.Click

		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Ship Bell.mp3".ToLower Then
				oAlarm.SoundFile = "Ship Bell.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the fifth built-in sound; no write or redraw when it is already the selection.
	''' </summary>
	Private Sub picSound05_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles lbSound05.Click, picSound05.Click
		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Siren.mp3".ToLower Then
				oAlarm.SoundFile = "Siren.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the sixth built-in sound; SyncOpt then unchecks all other options and disables
	''' txFilePath.
	''' </summary>
	Private Sub picSound06_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles lbSound06.Click, picSound06.Click
		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Sunday Church.mp3".ToLower Then
				oAlarm.SoundFile = "Sunday Church.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the seventh built-in sound, with the same change test and redraw.
	''' </summary>
	Private Sub picSound07_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles lbSound07.Click, picSound07.Click
		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Tornado Siren.mp3".ToLower Then
				oAlarm.SoundFile = "Tornado Siren.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the eighth built-in sound, with the same change test and redraw.
	''' </summary>
	Private Sub picSound08_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles lbSound08.Click, picSound08.Click
		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Whistling.mp3".ToLower Then
				oAlarm.SoundFile = "Whistling.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selects the ninth built-in sound, with the same change test and redraw.
	''' </summary>
	Private Sub picSound09_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles lbSound09.Click, picSound09.Click
		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try
			' Changed
			If Not oAlarm.SoundFile.ToLower = "Woop Woop.mp3".ToLower Then
				oAlarm.SoundFile = "Woop Woop.mp3"
				SyncOpt()
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub
	''' <summary>
	''' Selecting the custom option has three outcomes. A remembered custom path that differs from
	''' the current selection becomes SoundFile and the options redraw, and SyncOpt checks picCustom
	''' only if that file still exists. With no remembered path, the file dialog opens. When the
	''' remembered path is already selected, nothing happens.
	''' </summary>
	Private Sub picCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles lbCustom.Click, picCustom.Click

		' 5/29/2014
		' Set selection
		' 5/28/2014 From Classic version
		Try

			' The paths are compared ignoring case, so the same file spelled with different letter
			' case counts as already selected.
			If oAlarm.LastCutomSource.Trim.Length > 0 AndAlso Not oAlarm.SoundFile.ToLower = oAlarm.LastCutomSource.ToLower Then
				oAlarm.SoundFile = oAlarm.LastCutomSource
				SyncOpt()
			Else
				' Changed
				' Prompt to locate file.
				If oAlarm.LastCutomSource.Trim.Length = 0 Then
					' Reached only when no custom file has been remembered yet; GetSoundFile both
					' selects and remembers the file the user picks.
					GetSoundFile()
				End If
			End If
		Catch ex As Exception

		End Try
		' 5/29/2014
	End Sub

	''' <summary>
	''' Preview toggle for the second built-in sound, with the same flow as the first play button:
	''' pause or resume if it is the loaded sound, otherwise start it and reset the other nine
	''' buttons.
	''' </summary>
	Private Sub picPlay02_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay02.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Railroad Crossing.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Railroad Crossing.mp3")
					picPlay01.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014

	End Sub
	''' <summary>
	''' Preview toggle for the third built-in sound. Starting it resets buttons one, two, four to
	''' nine and the custom button.
	''' </summary>
	Private Sub picPlay03_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picPlay03.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Rooster.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Rooster.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014
	End Sub

	''' <summary>
	''' Preview toggle for the fourth built-in sound; a failed start leaves every button on play
	''' through SoundAlarm's error path.
	''' </summary>
	Private Sub picPlay04_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay04.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Ship Bell.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Ship Bell.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014
	End Sub
	''' <summary>
	''' Preview toggle for the fifth built-in sound; only the file name of the loaded Source is
	''' compared, not its folder.
	''' </summary>
	Private Sub picPlay05_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay05.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Siren.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014
	End Sub
	''' <summary>
	''' Preview toggle for the sixth built-in sound, with the same pause, resume and start branches.
	''' </summary>
	Private Sub picPlay06_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles picPlay06.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Sunday Church.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Sunday Church.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014
	End Sub
	''' <summary>
	''' Preview toggle for the seventh built-in sound, with the same pause, resume and start
	''' branches.
	''' </summary>
	Private Sub picPlay07_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay07.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Tornado Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Tornado Siren.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014  
		' 5/29/2014
	End Sub
	''' <summary>
	''' Preview toggle for the eighth built-in sound, with the same pause, resume and start
	''' branches.
	''' </summary>
	Private Sub picPlay08_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay08.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Whistling.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Whistling.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014
		' 5/29/2014
	End Sub

	''' <summary>
	''' Preview toggle for the ninth built-in sound; starting it resets the first eight buttons and
	''' the custom button.
	''' </summary>
	Private Sub picPlay09_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay09.Click
		' 5/29/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Woop Woop.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If


				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					SoundAlarm("Woop Woop.mp3")
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try
		' 5/28/2014
		' 5/29/2014
	End Sub

	''' <summary>
	''' Creates the single MediaElement shared by all previews, routes its MediaEnded event to
	''' playFinished, and then draws the options.
	''' </summary>
	Private Sub picSound_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles MyBase.Load

		' 5/28/2014
		Try
			' mElement is Nothing until this runs, so any handler that touches it earlier fails
			' into its own empty Catch.
			mElement = New System.Windows.Controls.MediaElement
			AddHandler mElement.MediaEnded, AddressOf playFinished
			' Manual behaviours let the Play, Pause and Stop calls in this form control the
			' element directly instead of it starting or stopping by itself.
			mElement.LoadedBehavior = Windows.Controls.MediaState.Manual
			mElement.UnloadedBehavior = Windows.Controls.MediaState.Manual
			' Runs last because it reads oAlarm, which the caller must have set before the form
			' loads.
			SyncOpt()
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Runs when a preview plays to its end. It puts the finished sound's button back to play,
	''' matching by file name; for a custom file no single built-in button owns it, so all ten are
	''' reset. Source is cleared afterwards so every handler sees no loaded sound and the next click
	''' starts playback instead of pausing.
	''' </summary>
	Private Sub playFinished(ByVal sender As Object, ByVal e As System.Windows.RoutedEventArgs)
		' 5/28/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			' A sound has just reached its end, so Source is set and its file name is read without
			' the Nothing test the other handlers use.
			Dim sTag As String = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower

			' As in the button handlers, the match is by file name only and ignores case.
			Select Case sTag
				Case "Default.mp3".ToLower
					picPlay01.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
				Case "Railroad Crossing.mp3".ToLower
					picPlay02.Image.Dispose()
					picPlay02.Image = My.Resources.btnPlay22
				Case "Rooster.mp3".ToLower
					picPlay03.Image.Dispose()
					picPlay03.Image = My.Resources.btnPlay22
				Case "Ship Bell.mp3".ToLower
					picPlay04.Image.Dispose()
					picPlay04.Image = My.Resources.btnPlay22
				Case "Siren.mp3".ToLower
					picPlay05.Image.Dispose()
					picPlay05.Image = My.Resources.btnPlay22
				Case "Sunday Church.mp3".ToLower
					picPlay06.Image.Dispose()
					picPlay06.Image = My.Resources.btnPlay22
				Case "Tornado Siren.mp3".ToLower
					picPlay07.Image.Dispose()
					picPlay07.Image = My.Resources.btnPlay22
				Case "Whistling.mp3".ToLower
					picPlay08.Image.Dispose()
					picPlay08.Image = My.Resources.btnPlay22
				Case "Woop Woop.mp3".ToLower
					picPlay09.Image.Dispose()
					picPlay09.Image = My.Resources.btnPlay22
				' A custom file, or any name not in the list: all ten play buttons are reset,
				' since the one that started it cannot be told from the file name.
				Case Else
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlayCustom.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
					picPlayCustom.Image = My.Resources.btnPlay22
			End Select
			' bPaused is already False after uninterrupted playback, so only Source needs
			' clearing.
			mElement.Source = Nothing
		Catch ex As Exception

		End Try
		' 5/28/2014

	End Sub

	''' <summary>
	''' Hover look for the second play button; like its press handler, it addresses picPlay02 by
	''' name rather than through sender.
	''' </summary>
	Private Sub picPlay02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picPlay02.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Railroad Crossing.mp3".ToLower
					If bPaused Then
						picPlay02.Image.Dispose()
						picPlay02.Image = My.Resources.btnResume22_MOver
					Else
						picPlay02.Image.Dispose()
						picPlay02.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					picPlay02.Image.Dispose()
					picPlay02.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Resting look for the second play button when the cursor leaves, by the same three-way state
	''' test.
	''' </summary>
	Private Sub picPlay02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles picPlay02.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Railroad Crossing.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Pressed look for the third play button: resume if its sound is paused, pause if it is
	''' playing, play otherwise.
	''' </summary>
	Private Sub picPlay03_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
  Handles picPlay03.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Rooster.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Hover look for the third play button, using the same state test as its click handler.
	''' </summary>
	Private Sub picPlay03_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picPlay03.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Rooster.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Resting look for the third play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay03_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picPlay03.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Rooster.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Pressed look for the fourth play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay04_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
  Handles picPlay04.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Ship Bell.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Hover look for the fourth play button, using the same state test.
	''' </summary>
	Private Sub picPlay04_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles picPlay04.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Ship Bell.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Resting look for the fourth play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay04_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
	  Handles picPlay04.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Ship Bell.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Pressed look for the fifth play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay05_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
   Handles picPlay05.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Hover look for the fifth play button, using the same state test.
	''' </summary>
	Private Sub picPlay05_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay05.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Resting look for the fifth play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay05_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
	 Handles picPlay05.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Pressed look for the sixth play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay06_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
Handles picPlay06.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Sunday Church.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Hover look for the sixth play button, using the same state test.
	''' </summary>
	Private Sub picPlay06_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay06.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Sunday Church.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Resting look for the sixth play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay06_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
	  Handles picPlay06.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Sunday Church.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Pressed look for the seventh play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay07_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picPlay07.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Tornado Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Hover look for the seventh play button, using the same state test.
	''' </summary>
	Private Sub picPlay07_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles picPlay07.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Tornado Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Resting look for the seventh play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay07_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay07.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Tornado Siren.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Pressed look for the eighth play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay08_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picPlay08.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Whistling.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Hover look for the eighth play button, using the same state test.
	''' </summary>
	Private Sub picPlay08_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlay08.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Whistling.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Resting look for the eighth play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay08_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
  Handles picPlay08.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Whistling.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Pressed look for the ninth play button, chosen by the loaded file name and bPaused.
	''' </summary>
	Private Sub picPlay09_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
Handles picPlay09.MouseDown
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Woop Woop.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Hover look for the ninth play button, using the same state test.
	''' </summary>
	Private Sub picPlay09_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
	Handles picPlay09.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Woop Woop.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Resting look for the ninth play button once the cursor leaves.
	''' </summary>
	Private Sub picPlay09_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
   Handles picPlay09.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case "Woop Woop.mp3".ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Asks the user for a custom sound file and stores the result in oAlarm. On OK with an
	''' existing file, that path becomes both the selection and the remembered custom source, and
	''' the options redraw. Cancelling leaves oAlarm unchanged.
	''' </summary>
	Private Sub GetSoundFile()
		' 5/29/2014
		Try
			Dim ofg As New OpenFileDialog
			ofg.Title = "Locate File To Be Used as Alarm"
			ofg.Filter = "Sound Files (*.wav; *.mp3) |*.mp3;*.wav|All Files (*.*)|*.*"
			' The dialog opens on the remembered custom file only if it still exists, so a deleted
			' file is not offered as the starting name.
			If oAlarm.LastCutomSource.Trim.Length > 0 AndAlso File.Exists(oAlarm.LastCutomSource) Then
				ofg.FileName = oAlarm.LastCutomSource
			End If
			' Only an OK result changes anything; closing the dialog any other way skips the whole
			' block.
			If ofg.ShowDialog = Windows.Forms.DialogResult.OK Then
				Dim sFile As String = ofg.FileName
				' Both properties are written together, so the custom option and the custom play
				' button refer to the same file after SyncOpt.
				If sFile.Length > 0 AndAlso File.Exists(sFile) Then
					oAlarm.SoundFile = sFile
					oAlarm.LastCutomSource = sFile
					SyncOpt()
				Else
					' An OK without an existing file falls back to the first built-in sound rather
					' than keeping a name that cannot be played.
					oAlarm.SoundFile = "Default.mp3"
					SyncOpt()
				End If

			End If
			ofg.Dispose()
		Catch ex As Exception

		End Try
	End Sub


	''' <summary>
	''' Stops any preview first, so no sound keeps playing while the modal file dialog is open and
	''' all play buttons show idle.
	''' </summary>
	Private Sub picGetCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles picGetCustom.Click
		Try
			' Prompt to locate file.
			StopSound()
			' Unlike picCustom_Click, this always opens the dialog, even when a custom file is
			' already remembered.
			GetSoundFile()
		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Pressed look for the browse image, with the old image disposed before replacement.
	''' </summary>
	Private Sub picGetCustom_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picGetCustom.MouseDown
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image.Dispose()
			currPB.Image = My.Resources.btnGetFiles30MClick
		Catch ex As Exception

		End Try
	End Sub
	''' <summary>
	''' Hover look for the browse image.
	''' </summary>
	Private Sub picGetCustom_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	 Handles picGetCustom.MouseEnter
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image.Dispose()
			currPB.Image = My.Resources.btnGetFiles30MOver
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Normal look for the browse image once the cursor leaves.
	''' </summary>
	Private Sub picGetCustom_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
 Handles picGetCustom.MouseLeave
		Try
			Dim currPB As PictureBox = CType(sender, PictureBox)
			currPB.Image.Dispose()
			currPB.Image = My.Resources.btnGetFiles30
		Catch ex As Exception

		End Try
	End Sub

	''' <summary>
	''' Preview toggle for the remembered custom file. SyncOpt keeps this button disabled unless
	''' LastCutomSource names an existing file, so clicks arrive only with a real path. Starting the
	''' file resets the nine built-in buttons; this button keeps its pause image unless SoundAlarm
	''' fails.
	''' </summary>
	Private Sub picPlayCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
	Handles picPlayCustom.Click
		' 5/28/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		' 5/28/2014 From Classic version
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				' A VB Case can be computed at run time, so the custom file name is worked out on
				' each click. Only names are compared, so a built-in sound with the same file name
				' as the custom file is also treated as this one.
				Case System.IO.Path.GetFileName(oAlarm.LastCutomSource).ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
						ResumeSound()
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
						PauseSound()
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPause22_MOver
					' The full remembered path is passed; unless it carries a built-in file name,
					' SoundAlarm uses it unchanged.
					SoundAlarm(oAlarm.LastCutomSource)
					picPlay01.Image.Dispose()
					picPlay02.Image.Dispose()
					picPlay03.Image.Dispose()
					picPlay04.Image.Dispose()
					picPlay05.Image.Dispose()
					picPlay06.Image.Dispose()
					picPlay07.Image.Dispose()
					picPlay08.Image.Dispose()
					picPlay09.Image.Dispose()
					picPlay01.Image = My.Resources.btnPlay22
					picPlay02.Image = My.Resources.btnPlay22
					picPlay03.Image = My.Resources.btnPlay22
					picPlay04.Image = My.Resources.btnPlay22
					picPlay05.Image = My.Resources.btnPlay22
					picPlay06.Image = My.Resources.btnPlay22
					picPlay07.Image = My.Resources.btnPlay22
					picPlay08.Image = My.Resources.btnPlay22
					picPlay09.Image = My.Resources.btnPlay22
			End Select

		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Pressed look for the custom play button: resume or pause when the loaded file name equals
	''' the custom file's name, play otherwise.
	''' </summary>
	Private Sub picPlayCustom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
 Handles picPlayCustom.MouseDown
		' 6/1/2014
		' Find if sound is already running.
		' If File is same check if it's running and stopped.
		Try
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case System.IO.Path.GetFileName(oAlarm.LastCutomSource).ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MClick
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MClick
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MClick
			End Select
		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' Hover look for the custom play button, using the same file-name test as its click handler.
	''' </summary>
	Private Sub picPlayCustom_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlayCustom.MouseEnter
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case System.IO.Path.GetFileName(oAlarm.LastCutomSource).ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22_MOver
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22_MOver
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22_MOver
			End Select
		Catch ex As Exception

		End Try

	End Sub
	''' <summary>
	''' Resting look for the custom play button once the cursor leaves, by the same file-name test.
	''' </summary>
	Private Sub picPlayCustom_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
 Handles picPlayCustom.MouseLeave
		' 6/1/2014
		Try
			' Find if sound is already running.
			' If File is same check if it's running and stopped.
			Dim sTag As String = ""
			Dim currPB As PictureBox = CType(sender, PictureBox)

			If Not IsNothing(mElement.Source) AndAlso mElement.Source.LocalPath.Length > 0 Then _
			sTag = System.IO.Path.GetFileName(mElement.Source.LocalPath).ToLower
			Select Case sTag
				Case System.IO.Path.GetFileName(oAlarm.LastCutomSource).ToLower
					If bPaused Then
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnResume22
					Else
						currPB.Image.Dispose()
						currPB.Image = My.Resources.btnPause22
					End If

				Case Else
					currPB.Image.Dispose()
					currPB.Image = My.Resources.btnPlay22
			End Select
		Catch ex As Exception

		End Try
	End Sub

End Class
