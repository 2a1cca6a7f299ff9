''' <summary>
''' A modal picker that lets the user choose one of eight note background colors and a font, then
''' closes with OK or Cancel so the caller can read sSelectedColor and fntNoteFont. The caller seeds
''' both fields, Load calls SynchSelection to paint the swatches from them, and each swatch Click
''' stores its color's Name string and calls SynchSelection again. Each swatch and button swaps
''' among normal, hover, pressed and selected images in its MouseEnter, MouseDown and MouseLeave
''' handlers, and a swatch's MouseLeave reads sSelectedColor to decide which image to restore. The
''' window is moved by dragging its header label, using bDrag and two start points shared by the
''' three header mouse handlers.
''' </summary>
Public Class dlgFontColor
    ''' <summary>
    ''' Holds Color.Name of the chosen swatch color, not a Color. For a color built with
    ''' Color.FromArgb, Name is the ARGB value in hex, so FromArgb(255, 255, 255, 215) gives
    ''' "ffffffd7". Every comparison in this class is a plain string match against such names, so
    ''' the caller must pass a string in the same form. Anything else, including Nothing or a known
    ''' color name such as "White", is replaced by the first yellow when SynchSelection runs.
    ''' </summary>
    Friend sSelectedColor As String
    ''' <summary>
    ''' The font the dialog edits and returns. The caller must set it before the form loads, because
    ''' SynchSelection and picFont_Click read its Name, Size and Style with no null check. An
    ''' exception there is caught and dropped, which leaves lbFont unchanged and the font dialog
    ''' unopened.
    ''' </summary>
    Friend fntNoteFont As Font
    ''' <summary>
    ''' True from a MouseDown on lbHead until the next MouseUp; MouseMove moves the form only while
    ''' it is set.
    ''' </summary>
    Dim bDrag As Boolean = False
    ''' <summary>
    ''' The cursor's screen position and the form's location, both captured at MouseDown. Each
    ''' MouseMove measures how far the cursor has moved from pntMStart and offsets pntFStart by the
    ''' same amount.
    ''' </summary>
    Dim pntMStart, pntFStart As Point

    Public Sub New()
        InitializeComponent()
        ' MouseDown for the header is wired here instead of with Handles, unlike MouseMove and
        ' MouseUp. Without this line bDrag stays False and the form cannot be dragged.
        AddHandler lbHead.MouseDown, AddressOf lbHead_MouseDown
    End Sub

#Region "Move Form"
    Private Sub lbHead_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Converted to screen coordinates because e.Location is relative to lbHead, which moves
        ' with the form. A label-relative point would stop describing the same spot on screen once
        ' the form moves.
        pntMStart = lbHead.PointToScreen(e.Location)
        pntFStart = Me.Location
        bDrag = True
    End Sub

    ''' <summary>
    ''' Example: the user presses at screen (500, 300) with the form at (400, 250). When the cursor
    ''' reaches (520, 310), dX is 20 and dY is 10, so the form moves to (420, 260).
    ''' </summary>
    Private Sub lbHead_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseMove
        Try
            If bDrag Then
                ' Offsets are always taken from the starting points, not from the previous move,
                ' so the form keeps its original position relative to the cursor during the whole
                ' drag.
                Dim pnt As Point = Me.lbHead.PointToScreen(e.Location)
                Dim dX As Integer = pnt.X - pntMStart.X
                Me.Left = pntFStart.X + dX
                Dim dY As Integer = pnt.Y - pntMStart.Y
                Me.Top = pntFStart.Y + dY
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clearing bDrag stops later MouseMove events over the header, with no button held, from
    ''' moving the form.
    ''' </summary>
    Private Sub lbHead_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lbHead.MouseUp
        Try
            bDrag = False
        Catch ex As Exception
            bDrag = False
        End Try
    End Sub
#End Region

#Region "Note Background Color Selection Actions"
    ''' <summary>
    ''' Clicking a swatch stores its color name and repaints all eight through SynchSelection. That
    ''' call also disables this swatch, so it stops reacting to the mouse until another color is
    ''' chosen.
    ''' </summary>
    Private Sub picYellow01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow01.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' This ARGB value must match the one in picYellow01_MouseLeave and the first Case of
            ' SynchSelection. Each of the eight colors appears in three places like this; if they
            ' differ, the swatch loses its highlight or the selection falls to the default branch.
            sSelectedColor = Color.FromArgb(255, 255, 255, 215).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shows the pressed image while the button is held. No MouseUp handler restores it, so the
    ''' image stays pressed until Click runs SynchSelection or the pointer leaves.
    ''' </summary>
    Private Sub picYellow01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picYellow01.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_Y01_MClick
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Hover image, replaced by MouseDown's pressed image or restored by MouseLeave.
    ''' </summary>
    Private Sub picYellow01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow01.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_Y01_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picYellow01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow01.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Restores the Selected image when this swatch holds the current color and the plain
            ' image otherwise, so passing the pointer over the swatch does not erase its
            ' highlight.
            Select Case sSelectedColor
                Case Color.FromArgb(255, 255, 255, 215).Name
                    pic.Image = My.Resources.btnSNoteColor_Y01_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_Y01
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pressed, hover and leave pattern for picYellow02, whose color 240, 240, 220 must match
    ''' picYellow02_Click and the second Case of SynchSelection.
    ''' </summary>
    Private Sub picYellow02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picYellow02.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_Y02_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picYellow02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow02.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_Y02_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picYellow02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow02.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 240, 240, 220).Name
                    pic.Image = My.Resources.btnSNoteColor_Y02_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_Y02
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' These three handlers and picBlue01_Click further down give this swatch its full behavior.
    ''' Its color 235, 250, 255 must match the value in that Click handler and in SynchSelection.
    ''' </summary>
    Private Sub picBLUE01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBlue01.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_B01_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picBLUE01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue01.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_B01_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picBLUE01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue01.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                ' The selected case only shows if this swatch's name is still current when the
                ' pointer leaves; any other stored color restores the plain image.
                Case Color.FromArgb(255, 235, 250, 255).Name
                    pic.Image = My.Resources.btnSNoteColor_B01_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_B01
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handlers for picBlue02, color 200, 255, 255; its Click handler is picBlue02_Click further
    ''' down.
    ''' </summary>
    Private Sub picBLUE02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBlue02.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_B02_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picBLUE02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue02.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_B02_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picBLUE02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue02.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 200, 255, 255).Name
                    pic.Image = My.Resources.btnSNoteColor_B02_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_B02
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handlers for picGreen01, color 230, 245, 230, paired with picGreen01_Click at the end of the
    ''' region.
    ''' </summary>
    Private Sub picGREEN01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGreen01.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_G01_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGREEN01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen01.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_G01_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGREEN01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen01.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 230, 245, 230).Name
                    pic.Image = My.Resources.btnSNoteColor_G01_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_G01
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handlers for picGreen02, color 220, 255, 215, paired with picGreen02_Click.
    ''' </summary>
    Private Sub picGREEN02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGreen02.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_G02_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGREEN02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen02.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_G02_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picGREEN02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen02.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 220, 255, 215).Name
                    pic.Image = My.Resources.btnSNoteColor_G02_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_G02
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handlers for picPink01, color 255, 240, 240, paired with picPink01_Click.
    ''' </summary>
    Private Sub picPINK01_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPink01.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_P01_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picPINK01_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink01.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_P01_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picPINK01_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink01.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 255, 240, 240).Name
                    pic.Image = My.Resources.btnSNoteColor_P01_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_P01
            End Select
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handlers for picPink02, color 255, 240, 250, paired with picPink02_Click.
    ''' </summary>
    Private Sub picPINK02_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPink02.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_P02_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picPINK02_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink02.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnSNoteColor_P02_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picPINK02_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink02.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            Select Case sSelectedColor
                Case Color.FromArgb(255, 255, 240, 250).Name
                    pic.Image = My.Resources.btnSNoteColor_P02_Selected
                Case Else
                    pic.Image = My.Resources.btnSNoteColor_P02
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Puts the normal image back over the pressed image that MouseDown left before the
            ' form closes.
            pic.Image = My.Resources.btnCancel_XRed30
            ' On a form shown with ShowDialog, setting DialogResult closes it and returns Cancel.
            ' The caller should then ignore sSelectedColor and fntNoteFont.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the standard font dialog on a copy of the current font. fntNoteFont changes only when
    ''' the user confirms with OK; on Cancel both the font and the label stay as they were.
    ''' </summary>
    Private Sub picFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFont.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnFont40
            Dim oFD As New FontDialog
            ' Built from Name, Size and Style as a new Font object, so the dialog starts on the
            ' current face without holding the caller's Font instance.
            oFD.Font = New Font(fntNoteFont.Name, fntNoteFont.Size, fntNoteFont.Style)
            If oFD.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Rebuilt from the same three properties instead of keeping oFD.Font. The stored
                ' font therefore carries only face, size and style; other properties of the
                ' dialog's font, such as its unit or character set, are not carried over.
                fntNoteFont = New Font(oFD.Font.Name, oFD.Font.Size, oFD.Font.Style)
                ' Refreshes lbFont. The swatches are repainted too but keep the same selection.
                SynchSelection()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Pressed image for the font button, replaced by the normal image in picFont_Click.
    ''' </summary>
    Private Sub picFont_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFont.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnFont40_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picFont_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFont.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnFont40_MOver
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The font button has no selected state, so leaving always restores the plain image.
    ''' </summary>
    Private Sub picFont_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picFont.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnFont40
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the same value that picBLUE02_MouseLeave and SynchSelection's fourth Case compare
    ''' against.
    ''' </summary>
    Private Sub picBlue02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue02.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 200, 255, 255).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub
   
    ''' <summary>
    ''' Pressed image for the cancel button, replaced in picCancel_Click before the form closes.
    ''' </summary>
    Private Sub picCancel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCancel.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picCancel_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picCancel.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnCancel_XRed30
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            ' Replaces the pressed image with the normal one before the OK result closes the form.
            pic.Image = My.Resources.btnOK_CheckGreen30
            ' Closes the dialog with OK. sSelectedColor and fntNoteFont are the result.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSave.MouseDown
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MClick
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseEnter
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30_MOver
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles picSave.MouseLeave
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            pic.Image = My.Resources.btnOK_CheckGreen30
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Load runs before the form is first shown, after the caller has set both fields, so the first
    ''' paint already reflects them. This call is also where an unrecognized color name is reset to
    ''' the first yellow.
    ''' </summary>
    Private Sub dlgFontColor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SynchSelection()
    End Sub

    ''' <summary>
    ''' Makes the eight swatches match sSelectedColor and shows the current font in lbFont. Every
    ''' branch sets all eight swatches, so exactly one shows its Selected image and is disabled. A
    ''' disabled PictureBox raises no mouse events, so clicking or hovering the chosen swatch
    ''' changes nothing.
    ''' </summary>
    Private Sub SynchSelection()
        Try
            ' A string match on the hex names. A Nothing value compares as an empty string in a VB
            ' Select Case, matches no Case, and reaches Case Else.
            Select Case sSelectedColor
                Case Color.FromArgb(255, 255, 255, 215).Name
                    'selected yellow
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01_Selected
                    picYellow01.Enabled = False
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 240, 240, 220).Name
                    'select y2
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02_Selected
                    picYellow02.Enabled = False
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 235, 250, 255).Name
                    'select B1
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01_Selected
                    picBlue01.Enabled = False
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 200, 255, 255).Name
                    'selected B2
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02_Selected
                    picBlue02.Enabled = False
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 230, 245, 230).Name
                    'selected G1
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01_Selected
                    picGreen01.Enabled = False
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 220, 255, 215).Name
                    'selected G2
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02_Selected
                    picGreen02.Enabled = False
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 255, 240, 240).Name
                    'selected P1
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01_Selected
                    picPink01.Enabled = False
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
                Case Color.FromArgb(255, 255, 240, 250).Name
                    'selected P2
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01
                    picYellow01.Enabled = True
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02_Selected
                    picPink02.Enabled = False
                ' Handles every value not produced by one of the eight swatch clicks.
                Case Else
                    'default yellow
                    sSelectedColor = Color.FromArgb(255, 255, 255, 215).Name
                    picYellow01.Image = My.Resources.btnSNoteColor_Y01_Selected
                    picYellow01.Enabled = False
                    picYellow02.Image = My.Resources.btnSNoteColor_Y02
                    picYellow02.Enabled = True
                    picBlue01.Image = My.Resources.btnSNoteColor_B01
                    picBlue01.Enabled = True
                    picBlue02.Image = My.Resources.btnSNoteColor_B02
                    picBlue02.Enabled = True
                    picGreen01.Image = My.Resources.btnSNoteColor_G01
                    picGreen01.Enabled = True
                    picGreen02.Image = My.Resources.btnSNoteColor_G02
                    picGreen02.Enabled = True
                    picPink01.Image = My.Resources.btnSNoteColor_P01
                    picPink01.Enabled = True
                    picPink02.Image = My.Resources.btnSNoteColor_P02
                    picPink02.Enabled = True
            End Select
            ' Example: a 12-point Bold Arial gives "Arial, 12" on one line and "Bold" on the next,
            ' and combined styles print as the enum's flag list, such as "Bold, Italic". Size
            ' prints with the current culture's decimal separator. This line runs after the swatch
            ' update, so an unset fntNoteFont leaves the swatches correct and only the label
            ' unchanged.
            lbFont.Text = fntNoteFont.Name & ", " & fntNoteFont.Size.ToString & vbCrLf & fntNoteFont.Style.ToString


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picPINK01_MouseLeave and SynchSelection's seventh Case compare
    ''' against.
    ''' </summary>
    Private Sub picPink01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink01.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 255, 240, 240).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picGREEN02_MouseLeave and SynchSelection's sixth Case compare against.
    ''' </summary>
    Private Sub picGreen02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen02.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 220, 255, 215).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picYellow02_MouseLeave and SynchSelection's second Case compare
    ''' against.
    ''' </summary>
    Private Sub picYellow02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picYellow02.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 240, 240, 220).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picBLUE01_MouseLeave and SynchSelection's third Case compare against.
    ''' </summary>
    Private Sub picBlue01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBlue01.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 235, 250, 255).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picPINK02_MouseLeave and SynchSelection's eighth Case compare against.
    ''' </summary>
    Private Sub picPink02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picPink02.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 255, 240, 250).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Stores the value that picGREEN01_MouseLeave and SynchSelection's fifth Case compare against.
    ''' With this handler, each of the eight swatches has exactly one Click handler that sets
    ''' sSelectedColor.
    ''' </summary>
    Private Sub picGreen01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picGreen01.Click
        Try
            Dim pic As PictureBox = CType(sender, PictureBox)
            sSelectedColor = Color.FromArgb(255, 230, 245, 230).Name
            SynchSelection()
        Catch ex As Exception

        End Try
    End Sub
#End Region

    Private Sub lbHead_Click(sender As System.Object, e As System.EventArgs) Handles lbHead.Click

    End Sub
End Class
