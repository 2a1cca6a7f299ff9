<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFontColor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dlgFontColor))
        Me.lbFont = New System.Windows.Forms.Label()
        Me.picFont = New System.Windows.Forms.PictureBox()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.sbarStrip = New System.Windows.Forms.StatusStrip()
        Me.picGreen01 = New System.Windows.Forms.PictureBox()
        Me.picPink02 = New System.Windows.Forms.PictureBox()
        Me.picBlue01 = New System.Windows.Forms.PictureBox()
        Me.picYellow02 = New System.Windows.Forms.PictureBox()
        Me.picGreen02 = New System.Windows.Forms.PictureBox()
        Me.picPink01 = New System.Windows.Forms.PictureBox()
        Me.picBlue02 = New System.Windows.Forms.PictureBox()
        Me.picYellow01 = New System.Windows.Forms.PictureBox()
        Me.lbHead = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.picFont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGreen01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPink02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlue01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYellow02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGreen02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPink01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBlue02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picYellow01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbFont
        '
        Me.lbFont.BackColor = System.Drawing.Color.Transparent
        Me.lbFont.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbFont.Location = New System.Drawing.Point(33, 113)
        Me.lbFont.Name = "lbFont"
        Me.lbFont.Size = New System.Drawing.Size(313, 35)
        Me.lbFont.TabIndex = 8
        Me.lbFont.Text = "Microsoft Sans Serif, 8.25pt, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bold, Italic"
        Me.lbFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picFont
        '
        Me.picFont.BackColor = System.Drawing.Color.Transparent
        Me.picFont.Image = CType(resources.GetObject("picFont.Image"), System.Drawing.Image)
        Me.picFont.Location = New System.Drawing.Point(352, 110)
        Me.picFont.Name = "picFont"
        Me.picFont.Size = New System.Drawing.Size(40, 40)
        Me.picFont.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picFont.TabIndex = 136
        Me.picFont.TabStop = False
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(362, 173)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 135
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(326, 173)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 134
        Me.picSave.TabStop = False
        '
        'sbarStrip
        '
        Me.sbarStrip.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStrip.Location = New System.Drawing.Point(0, 238)
        Me.sbarStrip.Name = "sbarStrip"
        Me.sbarStrip.Size = New System.Drawing.Size(430, 22)
        Me.sbarStrip.TabIndex = 9
        Me.sbarStrip.Text = "StatusStrip1"
        '
        'picGreen01
        '
        Me.picGreen01.BackColor = System.Drawing.Color.Transparent
        Me.picGreen01.Image = My.Resources.Resources.btnSNoteColor_G01
        Me.picGreen01.Location = New System.Drawing.Point(352, 59)
        Me.picGreen01.Name = "picGreen01"
        Me.picGreen01.Size = New System.Drawing.Size(40, 40)
        Me.picGreen01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGreen01.TabIndex = 7
        Me.picGreen01.TabStop = False
        '
        'picPink02
        '
        Me.picPink02.BackColor = System.Drawing.Color.Transparent
        Me.picPink02.Image = My.Resources.Resources.btnSNoteColor_P02
        Me.picPink02.Location = New System.Drawing.Point(306, 59)
        Me.picPink02.Name = "picPink02"
        Me.picPink02.Size = New System.Drawing.Size(40, 40)
        Me.picPink02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPink02.TabIndex = 6
        Me.picPink02.TabStop = False
        '
        'picBlue01
        '
        Me.picBlue01.BackColor = System.Drawing.Color.Transparent
        Me.picBlue01.Image = My.Resources.Resources.btnSNoteColor_B01
        Me.picBlue01.Location = New System.Drawing.Point(260, 59)
        Me.picBlue01.Name = "picBlue01"
        Me.picBlue01.Size = New System.Drawing.Size(40, 40)
        Me.picBlue01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBlue01.TabIndex = 5
        Me.picBlue01.TabStop = False
        '
        'picYellow02
        '
        Me.picYellow02.BackColor = System.Drawing.Color.Transparent
        Me.picYellow02.Image = My.Resources.Resources.btnSNoteColor_Y02
        Me.picYellow02.Location = New System.Drawing.Point(214, 59)
        Me.picYellow02.Name = "picYellow02"
        Me.picYellow02.Size = New System.Drawing.Size(40, 40)
        Me.picYellow02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picYellow02.TabIndex = 4
        Me.picYellow02.TabStop = False
        '
        'picGreen02
        '
        Me.picGreen02.BackColor = System.Drawing.Color.Transparent
        Me.picGreen02.Image = My.Resources.Resources.btnSNoteColor_G02
        Me.picGreen02.Location = New System.Drawing.Point(168, 59)
        Me.picGreen02.Name = "picGreen02"
        Me.picGreen02.Size = New System.Drawing.Size(40, 40)
        Me.picGreen02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picGreen02.TabIndex = 3
        Me.picGreen02.TabStop = False
        '
        'picPink01
        '
        Me.picPink01.BackColor = System.Drawing.Color.Transparent
        Me.picPink01.Image = My.Resources.Resources.btnSNoteColor_P01
        Me.picPink01.Location = New System.Drawing.Point(122, 59)
        Me.picPink01.Name = "picPink01"
        Me.picPink01.Size = New System.Drawing.Size(40, 40)
        Me.picPink01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPink01.TabIndex = 2
        Me.picPink01.TabStop = False
        '
        'picBlue02
        '
        Me.picBlue02.BackColor = System.Drawing.Color.Transparent
        Me.picBlue02.Image = CType(resources.GetObject("picBlue02.Image"), System.Drawing.Image)
        Me.picBlue02.Location = New System.Drawing.Point(76, 59)
        Me.picBlue02.Name = "picBlue02"
        Me.picBlue02.Size = New System.Drawing.Size(40, 40)
        Me.picBlue02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBlue02.TabIndex = 1
        Me.picBlue02.TabStop = False
        '
        'picYellow01
        '
        Me.picYellow01.BackColor = System.Drawing.Color.Transparent
        Me.picYellow01.Image = My.Resources.Resources.btnSNoteColor_Y01_MOver
        Me.picYellow01.Location = New System.Drawing.Point(30, 59)
        Me.picYellow01.Name = "picYellow01"
        Me.picYellow01.Size = New System.Drawing.Size(40, 40)
        Me.picYellow01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picYellow01.TabIndex = 0
        Me.picYellow01.TabStop = False
        '
        'lbHead
        '
        Me.lbHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHead.BackColor = System.Drawing.Color.Transparent
        Me.lbHead.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lbHead.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbHead.Location = New System.Drawing.Point(2, 2)
        Me.lbHead.Name = "lbHead"
        Me.lbHead.Padding = New System.Windows.Forms.Padding(40, 0, 0, 2)
        Me.lbHead.Size = New System.Drawing.Size(426, 31)
        Me.lbHead.TabIndex = 137
        Me.lbHead.Text = "Note Background Color && Font Selection"
        Me.lbHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Azure
        Me.Label1.Location = New System.Drawing.Point(33, 170)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(289, 37)
        Me.Label1.TabIndex = 138
        Me.Label1.Text = "Please select color for your CURRENT note, a font for ALL your notes and click OK " & _
    "(Check Button)."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dlgFontColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(430, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbHead)
        Me.Controls.Add(Me.picFont)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.sbarStrip)
        Me.Controls.Add(Me.lbFont)
        Me.Controls.Add(Me.picGreen01)
        Me.Controls.Add(Me.picPink02)
        Me.Controls.Add(Me.picBlue01)
        Me.Controls.Add(Me.picYellow02)
        Me.Controls.Add(Me.picGreen02)
        Me.Controls.Add(Me.picPink01)
        Me.Controls.Add(Me.picBlue02)
        Me.Controls.Add(Me.picYellow01)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "dlgFontColor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        CType(Me.picFont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGreen01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPink02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlue01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYellow02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGreen02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPink01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBlue02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picYellow01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picYellow01 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlue02 As System.Windows.Forms.PictureBox
    Friend WithEvents picGreen02 As System.Windows.Forms.PictureBox
    Friend WithEvents picPink01 As System.Windows.Forms.PictureBox
    Friend WithEvents picBlue01 As System.Windows.Forms.PictureBox
    Friend WithEvents picYellow02 As System.Windows.Forms.PictureBox
    Friend WithEvents picGreen01 As System.Windows.Forms.PictureBox
    Friend WithEvents picPink02 As System.Windows.Forms.PictureBox
    Friend WithEvents lbFont As System.Windows.Forms.Label
    Friend WithEvents sbarStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picFont As System.Windows.Forms.PictureBox
    Friend WithEvents lbHead As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
