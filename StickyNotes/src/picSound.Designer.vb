<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class picSound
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(picSound))
        Me.lbSound01 = New System.Windows.Forms.Label()
        Me.picSound01 = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lbHead = New System.Windows.Forms.Label()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.lbSound06 = New System.Windows.Forms.Label()
        Me.picSound08 = New System.Windows.Forms.PictureBox()
        Me.lbSound07 = New System.Windows.Forms.Label()
        Me.picSound07 = New System.Windows.Forms.PictureBox()
        Me.lbSound08 = New System.Windows.Forms.Label()
        Me.picSound06 = New System.Windows.Forms.PictureBox()
        Me.lbSound09 = New System.Windows.Forms.Label()
        Me.picSound09 = New System.Windows.Forms.PictureBox()
        Me.lbSound05 = New System.Windows.Forms.Label()
        Me.picSound05 = New System.Windows.Forms.PictureBox()
        Me.lbSound04 = New System.Windows.Forms.Label()
        Me.picSound04 = New System.Windows.Forms.PictureBox()
        Me.lbSound03 = New System.Windows.Forms.Label()
        Me.picSound03 = New System.Windows.Forms.PictureBox()
        Me.lbSound02 = New System.Windows.Forms.Label()
        Me.picSound02 = New System.Windows.Forms.PictureBox()
        Me.lbCustom = New System.Windows.Forms.Label()
        Me.picCustom = New System.Windows.Forms.PictureBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.txFilePath = New System.Windows.Forms.TextBox()
        Me.picPlay09 = New System.Windows.Forms.PictureBox()
        Me.picPlay01 = New System.Windows.Forms.PictureBox()
        Me.picPlay08 = New System.Windows.Forms.PictureBox()
        Me.picPlay07 = New System.Windows.Forms.PictureBox()
        Me.picPlay06 = New System.Windows.Forms.PictureBox()
        Me.picPlay05 = New System.Windows.Forms.PictureBox()
        Me.picPlay04 = New System.Windows.Forms.PictureBox()
        Me.picPlay03 = New System.Windows.Forms.PictureBox()
        Me.picPlay02 = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picGetCustom = New System.Windows.Forms.PictureBox()
        Me.picPlayCustom = New System.Windows.Forms.PictureBox()
        CType(Me.picSound01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay09, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay08, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay07, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay06, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlay02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGetCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlayCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbSound01
        '
        Me.lbSound01.BackColor = System.Drawing.Color.Transparent
        Me.lbSound01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound01.Location = New System.Drawing.Point(46, 58)
        Me.lbSound01.Name = "lbSound01"
        Me.lbSound01.Size = New System.Drawing.Size(178, 17)
        Me.lbSound01.TabIndex = 150
        Me.lbSound01.Text = "Default   ( 1s )"
        '
        'picSound01
        '
        Me.picSound01.BackColor = System.Drawing.Color.Transparent
        Me.picSound01.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound01.Image = My.Resources.optButtonDisabled
        Me.picSound01.Location = New System.Drawing.Point(23, 55)
        Me.picSound01.Name = "picSound01"
        Me.picSound01.Size = New System.Drawing.Size(22, 22)
        Me.picSound01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound01.TabIndex = 149
        Me.picSound01.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.btnCancel_XRed30
        Me.picClose.Location = New System.Drawing.Point(250, 6)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(24, 24)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 154
        Me.picClose.TabStop = False
        '
        'lbHead
        '
        Me.lbHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHead.BackColor = System.Drawing.Color.Transparent
        Me.lbHead.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lbHead.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbHead.Location = New System.Drawing.Point(1, 1)
        Me.lbHead.Name = "lbHead"
        Me.lbHead.Padding = New System.Windows.Forms.Padding(40, 0, 0, 2)
        Me.lbHead.Size = New System.Drawing.Size(277, 31)
        Me.lbHead.TabIndex = 153
        Me.lbHead.Text = "Sound Picker"
        Me.lbHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(224, 404)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 152
        Me.picCancel.TabStop = False
        '
        'lbSound06
        '
        Me.lbSound06.BackColor = System.Drawing.Color.Transparent
        Me.lbSound06.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound06.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound06.Location = New System.Drawing.Point(46, 203)
        Me.lbSound06.Name = "lbSound06"
        Me.lbSound06.Size = New System.Drawing.Size(178, 17)
        Me.lbSound06.TabIndex = 156
        Me.lbSound06.Text = "Sunday Church   ( 32s )"
        '
        'picSound08
        '
        Me.picSound08.BackColor = System.Drawing.Color.Transparent
        Me.picSound08.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound08.Image = My.Resources.optButtonDisabled
        Me.picSound08.Location = New System.Drawing.Point(23, 258)
        Me.picSound08.Name = "picSound08"
        Me.picSound08.Size = New System.Drawing.Size(22, 22)
        Me.picSound08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound08.TabIndex = 155
        Me.picSound08.TabStop = False
        '
        'lbSound07
        '
        Me.lbSound07.BackColor = System.Drawing.Color.Transparent
        Me.lbSound07.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound07.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound07.Location = New System.Drawing.Point(46, 232)
        Me.lbSound07.Name = "lbSound07"
        Me.lbSound07.Size = New System.Drawing.Size(178, 17)
        Me.lbSound07.TabIndex = 158
        Me.lbSound07.Text = "Tornado Siren   ( 5min 9s )"
        '
        'picSound07
        '
        Me.picSound07.BackColor = System.Drawing.Color.Transparent
        Me.picSound07.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound07.Image = My.Resources.optButtonDisabled
        Me.picSound07.Location = New System.Drawing.Point(23, 229)
        Me.picSound07.Name = "picSound07"
        Me.picSound07.Size = New System.Drawing.Size(22, 22)
        Me.picSound07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound07.TabIndex = 157
        Me.picSound07.TabStop = False
        '
        'lbSound08
        '
        Me.lbSound08.BackColor = System.Drawing.Color.Transparent
        Me.lbSound08.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound08.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound08.Location = New System.Drawing.Point(46, 261)
        Me.lbSound08.Name = "lbSound08"
        Me.lbSound08.Size = New System.Drawing.Size(178, 17)
        Me.lbSound08.TabIndex = 160
        Me.lbSound08.Text = "Whistling   ( 3s )"
        '
        'picSound06
        '
        Me.picSound06.BackColor = System.Drawing.Color.Transparent
        Me.picSound06.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound06.Image = My.Resources.optButtonDisabled
        Me.picSound06.Location = New System.Drawing.Point(23, 200)
        Me.picSound06.Name = "picSound06"
        Me.picSound06.Size = New System.Drawing.Size(22, 22)
        Me.picSound06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound06.TabIndex = 159
        Me.picSound06.TabStop = False
        '
        'lbSound09
        '
        Me.lbSound09.BackColor = System.Drawing.Color.Transparent
        Me.lbSound09.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound09.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound09.Location = New System.Drawing.Point(46, 290)
        Me.lbSound09.Name = "lbSound09"
        Me.lbSound09.Size = New System.Drawing.Size(178, 17)
        Me.lbSound09.TabIndex = 162
        Me.lbSound09.Text = "Woop-Woop   ( 1s )"
        '
        'picSound09
        '
        Me.picSound09.BackColor = System.Drawing.Color.Transparent
        Me.picSound09.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound09.Image = My.Resources.optButtonDisabled
        Me.picSound09.Location = New System.Drawing.Point(23, 287)
        Me.picSound09.Name = "picSound09"
        Me.picSound09.Size = New System.Drawing.Size(22, 22)
        Me.picSound09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound09.TabIndex = 161
        Me.picSound09.TabStop = False
        '
        'lbSound05
        '
        Me.lbSound05.BackColor = System.Drawing.Color.Transparent
        Me.lbSound05.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound05.Location = New System.Drawing.Point(46, 174)
        Me.lbSound05.Name = "lbSound05"
        Me.lbSound05.Size = New System.Drawing.Size(178, 17)
        Me.lbSound05.TabIndex = 164
        Me.lbSound05.Text = "Siren   ( 7s )"
        '
        'picSound05
        '
        Me.picSound05.BackColor = System.Drawing.Color.Transparent
        Me.picSound05.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound05.Image = My.Resources.optButtonDisabled
        Me.picSound05.Location = New System.Drawing.Point(23, 171)
        Me.picSound05.Name = "picSound05"
        Me.picSound05.Size = New System.Drawing.Size(22, 22)
        Me.picSound05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound05.TabIndex = 163
        Me.picSound05.TabStop = False
        '
        'lbSound04
        '
        Me.lbSound04.BackColor = System.Drawing.Color.Transparent
        Me.lbSound04.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound04.Location = New System.Drawing.Point(46, 145)
        Me.lbSound04.Name = "lbSound04"
        Me.lbSound04.Size = New System.Drawing.Size(178, 17)
        Me.lbSound04.TabIndex = 166
        Me.lbSound04.Text = "Ship Bell   ( 11s )"
        '
        'picSound04
        '
        Me.picSound04.BackColor = System.Drawing.Color.Transparent
        Me.picSound04.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound04.Image = My.Resources.optButtonDisabled
        Me.picSound04.Location = New System.Drawing.Point(23, 142)
        Me.picSound04.Name = "picSound04"
        Me.picSound04.Size = New System.Drawing.Size(22, 22)
        Me.picSound04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound04.TabIndex = 165
        Me.picSound04.TabStop = False
        '
        'lbSound03
        '
        Me.lbSound03.BackColor = System.Drawing.Color.Transparent
        Me.lbSound03.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound03.Location = New System.Drawing.Point(46, 116)
        Me.lbSound03.Name = "lbSound03"
        Me.lbSound03.Size = New System.Drawing.Size(178, 17)
        Me.lbSound03.TabIndex = 168
        Me.lbSound03.Text = "Rooster   ( 2s )"
        '
        'picSound03
        '
        Me.picSound03.BackColor = System.Drawing.Color.Transparent
        Me.picSound03.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound03.Image = My.Resources.optButtonDisabled
        Me.picSound03.Location = New System.Drawing.Point(23, 113)
        Me.picSound03.Name = "picSound03"
        Me.picSound03.Size = New System.Drawing.Size(22, 22)
        Me.picSound03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound03.TabIndex = 167
        Me.picSound03.TabStop = False
        '
        'lbSound02
        '
        Me.lbSound02.BackColor = System.Drawing.Color.Transparent
        Me.lbSound02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSound02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSound02.Location = New System.Drawing.Point(46, 87)
        Me.lbSound02.Name = "lbSound02"
        Me.lbSound02.Size = New System.Drawing.Size(178, 17)
        Me.lbSound02.TabIndex = 170
        Me.lbSound02.Text = "Railroad Crossing   ( 45s )"
        '
        'picSound02
        '
        Me.picSound02.BackColor = System.Drawing.Color.Transparent
        Me.picSound02.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound02.Image = My.Resources.optButtonDisabled
        Me.picSound02.Location = New System.Drawing.Point(23, 84)
        Me.picSound02.Name = "picSound02"
        Me.picSound02.Size = New System.Drawing.Size(22, 22)
        Me.picSound02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound02.TabIndex = 169
        Me.picSound02.TabStop = False
        '
        'lbCustom
        '
        Me.lbCustom.BackColor = System.Drawing.Color.Transparent
        Me.lbCustom.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbCustom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbCustom.Location = New System.Drawing.Point(46, 342)
        Me.lbCustom.Name = "lbCustom"
        Me.lbCustom.Size = New System.Drawing.Size(178, 17)
        Me.lbCustom.TabIndex = 172
        Me.lbCustom.Text = "Custom (Select a File)"
        '
        'picCustom
        '
        Me.picCustom.BackColor = System.Drawing.Color.Transparent
        Me.picCustom.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picCustom.Image = My.Resources.optButtonDisabled
        Me.picCustom.Location = New System.Drawing.Point(23, 339)
        Me.picCustom.Name = "picCustom"
        Me.picCustom.Size = New System.Drawing.Size(22, 22)
        Me.picCustom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCustom.TabIndex = 171
        Me.picCustom.TabStop = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackgroundImage = My.Resources.BlackGlossy40
        Me.StatusStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 458)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(280, 22)
        Me.StatusStrip1.TabIndex = 173
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'txFilePath
        '
        Me.txFilePath.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txFilePath.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txFilePath.ForeColor = System.Drawing.Color.Black
        Me.txFilePath.Location = New System.Drawing.Point(23, 369)
        Me.txFilePath.Name = "txFilePath"
        Me.txFilePath.ReadOnly = True
        Me.txFilePath.Size = New System.Drawing.Size(201, 22)
        Me.txFilePath.TabIndex = 174
        '
        'picPlay09
        '
        Me.picPlay09.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay09.BackColor = System.Drawing.Color.Transparent
        Me.picPlay09.Image = My.Resources.btnPlay22
        Me.picPlay09.Location = New System.Drawing.Point(232, 287)
        Me.picPlay09.Name = "picPlay09"
        Me.picPlay09.Padding = New System.Windows.Forms.Padding(1)
        Me.picPlay09.Size = New System.Drawing.Size(22, 22)
        Me.picPlay09.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay09.TabIndex = 175
        Me.picPlay09.TabStop = False
        '
        'picPlay01
        '
        Me.picPlay01.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay01.BackColor = System.Drawing.Color.Transparent
        Me.picPlay01.Image = My.Resources.btnPlay22
        Me.picPlay01.Location = New System.Drawing.Point(232, 55)
        Me.picPlay01.Name = "picPlay01"
        Me.picPlay01.Size = New System.Drawing.Size(22, 22)
        Me.picPlay01.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay01.TabIndex = 176
        Me.picPlay01.TabStop = False
        '
        'picPlay08
        '
        Me.picPlay08.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay08.BackColor = System.Drawing.Color.Transparent
        Me.picPlay08.Image = My.Resources.btnPlay22
        Me.picPlay08.Location = New System.Drawing.Point(232, 258)
        Me.picPlay08.Name = "picPlay08"
        Me.picPlay08.Size = New System.Drawing.Size(22, 22)
        Me.picPlay08.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay08.TabIndex = 178
        Me.picPlay08.TabStop = False
        '
        'picPlay07
        '
        Me.picPlay07.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay07.BackColor = System.Drawing.Color.Transparent
        Me.picPlay07.Image = My.Resources.btnPlay22
        Me.picPlay07.Location = New System.Drawing.Point(232, 229)
        Me.picPlay07.Name = "picPlay07"
        Me.picPlay07.Size = New System.Drawing.Size(22, 22)
        Me.picPlay07.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay07.TabIndex = 179
        Me.picPlay07.TabStop = False
        '
        'picPlay06
        '
        Me.picPlay06.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay06.BackColor = System.Drawing.Color.Transparent
        Me.picPlay06.Image = My.Resources.btnPlay22
        Me.picPlay06.Location = New System.Drawing.Point(232, 200)
        Me.picPlay06.Name = "picPlay06"
        Me.picPlay06.Size = New System.Drawing.Size(22, 22)
        Me.picPlay06.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay06.TabIndex = 180
        Me.picPlay06.TabStop = False
        '
        'picPlay05
        '
        Me.picPlay05.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay05.BackColor = System.Drawing.Color.Transparent
        Me.picPlay05.Image = My.Resources.btnPlay22
        Me.picPlay05.Location = New System.Drawing.Point(232, 171)
        Me.picPlay05.Name = "picPlay05"
        Me.picPlay05.Size = New System.Drawing.Size(22, 22)
        Me.picPlay05.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay05.TabIndex = 181
        Me.picPlay05.TabStop = False
        '
        'picPlay04
        '
        Me.picPlay04.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay04.BackColor = System.Drawing.Color.Transparent
        Me.picPlay04.Image = My.Resources.btnPlay22
        Me.picPlay04.Location = New System.Drawing.Point(232, 142)
        Me.picPlay04.Name = "picPlay04"
        Me.picPlay04.Size = New System.Drawing.Size(22, 22)
        Me.picPlay04.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay04.TabIndex = 182
        Me.picPlay04.TabStop = False
        '
        'picPlay03
        '
        Me.picPlay03.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay03.BackColor = System.Drawing.Color.Transparent
        Me.picPlay03.Image = My.Resources.btnPlay22
        Me.picPlay03.Location = New System.Drawing.Point(232, 113)
        Me.picPlay03.Name = "picPlay03"
        Me.picPlay03.Size = New System.Drawing.Size(22, 22)
        Me.picPlay03.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay03.TabIndex = 183
        Me.picPlay03.TabStop = False
        '
        'picPlay02
        '
        Me.picPlay02.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlay02.BackColor = System.Drawing.Color.Transparent
        Me.picPlay02.Image = My.Resources.btnPlay22
        Me.picPlay02.Location = New System.Drawing.Point(232, 84)
        Me.picPlay02.Name = "picPlay02"
        Me.picPlay02.Padding = New System.Windows.Forms.Padding(2)
        Me.picPlay02.Size = New System.Drawing.Size(22, 22)
        Me.picPlay02.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlay02.TabIndex = 184
        Me.picPlay02.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(188, 404)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 151
        Me.picSave.TabStop = False
        '
        'picGetCustom
        '
        Me.picGetCustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picGetCustom.BackColor = System.Drawing.Color.Transparent
        Me.picGetCustom.Image = My.Resources.btnGetFiles30
        Me.picGetCustom.Location = New System.Drawing.Point(228, 367)
        Me.picGetCustom.Name = "picGetCustom"
        Me.picGetCustom.Size = New System.Drawing.Size(26, 26)
        Me.picGetCustom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picGetCustom.TabIndex = 185
        Me.picGetCustom.TabStop = False
        '
        'picPlayCustom
        '
        Me.picPlayCustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picPlayCustom.BackColor = System.Drawing.Color.Transparent
        Me.picPlayCustom.Image = My.Resources.btnPlay22_Disabled
        Me.picPlayCustom.Location = New System.Drawing.Point(232, 339)
        Me.picPlayCustom.Name = "picPlayCustom"
        Me.picPlayCustom.Padding = New System.Windows.Forms.Padding(1)
        Me.picPlayCustom.Size = New System.Drawing.Size(22, 22)
        Me.picPlayCustom.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPlayCustom.TabIndex = 186
        Me.picPlayCustom.TabStop = False
        '
        'picSound
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(280, 480)
        Me.Controls.Add(Me.picPlayCustom)
        Me.Controls.Add(Me.picGetCustom)
        Me.Controls.Add(Me.picPlay02)
        Me.Controls.Add(Me.picPlay03)
        Me.Controls.Add(Me.picPlay04)
        Me.Controls.Add(Me.picPlay05)
        Me.Controls.Add(Me.picPlay06)
        Me.Controls.Add(Me.picPlay07)
        Me.Controls.Add(Me.picPlay08)
        Me.Controls.Add(Me.picPlay01)
        Me.Controls.Add(Me.picPlay09)
        Me.Controls.Add(Me.txFilePath)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lbCustom)
        Me.Controls.Add(Me.picCustom)
        Me.Controls.Add(Me.lbSound02)
        Me.Controls.Add(Me.picSound02)
        Me.Controls.Add(Me.lbSound03)
        Me.Controls.Add(Me.picSound03)
        Me.Controls.Add(Me.lbSound04)
        Me.Controls.Add(Me.picSound04)
        Me.Controls.Add(Me.lbSound05)
        Me.Controls.Add(Me.picSound05)
        Me.Controls.Add(Me.lbSound09)
        Me.Controls.Add(Me.picSound09)
        Me.Controls.Add(Me.lbSound08)
        Me.Controls.Add(Me.picSound06)
        Me.Controls.Add(Me.lbSound07)
        Me.Controls.Add(Me.picSound07)
        Me.Controls.Add(Me.lbSound06)
        Me.Controls.Add(Me.picSound08)
        Me.Controls.Add(Me.lbSound01)
        Me.Controls.Add(Me.picSound01)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbHead)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "picSound"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "picSound"
        Me.TopMost = True
        CType(Me.picSound01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay09, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay08, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay07, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay06, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlay02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGetCustom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlayCustom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbSound01 As System.Windows.Forms.Label
    Friend WithEvents picSound01 As System.Windows.Forms.PictureBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbHead As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound06 As System.Windows.Forms.Label
    Friend WithEvents picSound08 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound07 As System.Windows.Forms.Label
    Friend WithEvents picSound07 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound08 As System.Windows.Forms.Label
    Friend WithEvents picSound06 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound09 As System.Windows.Forms.Label
    Friend WithEvents picSound09 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound05 As System.Windows.Forms.Label
    Friend WithEvents picSound05 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound04 As System.Windows.Forms.Label
    Friend WithEvents picSound04 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound03 As System.Windows.Forms.Label
    Friend WithEvents picSound03 As System.Windows.Forms.PictureBox
    Friend WithEvents lbSound02 As System.Windows.Forms.Label
    Friend WithEvents picSound02 As System.Windows.Forms.PictureBox
    Friend WithEvents lbCustom As System.Windows.Forms.Label
    Friend WithEvents picCustom As System.Windows.Forms.PictureBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents txFilePath As System.Windows.Forms.TextBox
    Friend WithEvents picPlay09 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay01 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay08 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay07 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay06 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay05 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay04 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay03 As System.Windows.Forms.PictureBox
    Friend WithEvents picPlay02 As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picGetCustom As System.Windows.Forms.PictureBox
    Friend WithEvents picPlayCustom As System.Windows.Forms.PictureBox
End Class
