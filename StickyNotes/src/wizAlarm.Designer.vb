<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wizAlarm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wizAlarm))
        Me.lbHead = New System.Windows.Forms.Label()
        Me.picCancel = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.picOnOff = New System.Windows.Forms.PictureBox()
        Me.dtpNextDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpNextTime = New System.Windows.Forms.DateTimePicker()
        Me.lbHelp = New System.Windows.Forms.Label()
        Me.picDaily = New System.Windows.Forms.PictureBox()
        Me.lbDaily = New System.Windows.Forms.Label()
        Me.lbHourly = New System.Windows.Forms.Label()
        Me.picHourly = New System.Windows.Forms.PictureBox()
        Me.lbMonthly = New System.Windows.Forms.Label()
        Me.picMonthly = New System.Windows.Forms.PictureBox()
        Me.cmbM_Days = New System.Windows.Forms.ComboBox()
        Me.cmbHMinutes = New System.Windows.Forms.ComboBox()
        Me.lbRepeat = New System.Windows.Forms.Label()
        Me.picRepeat = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lbSoundOn = New System.Windows.Forms.Label()
        Me.picSound = New System.Windows.Forms.PictureBox()
        Me.lbH02 = New System.Windows.Forms.Label()
        Me.dtpHStartHour = New System.Windows.Forms.DateTimePicker()
        Me.dtpHEndHour = New System.Windows.Forms.DateTimePicker()
        Me.lbH03 = New System.Windows.Forms.Label()
        Me.lbH04 = New System.Windows.Forms.Label()
        Me.lbD_Mo = New System.Windows.Forms.Label()
        Me.picD_Mo = New System.Windows.Forms.PictureBox()
        Me.lbD_Tu = New System.Windows.Forms.Label()
        Me.picD_Tu = New System.Windows.Forms.PictureBox()
        Me.lbD_Su = New System.Windows.Forms.Label()
        Me.picD_Su = New System.Windows.Forms.PictureBox()
        Me.lbD_Th = New System.Windows.Forms.Label()
        Me.picD_Th = New System.Windows.Forms.PictureBox()
        Me.lbD_Fr = New System.Windows.Forms.Label()
        Me.picD_Fr = New System.Windows.Forms.PictureBox()
        Me.lbD_Sa = New System.Windows.Forms.Label()
        Me.picD_Sa = New System.Windows.Forms.PictureBox()
        Me.lbD_We = New System.Windows.Forms.Label()
        Me.picD_We = New System.Windows.Forms.PictureBox()
        Me.lbD01 = New System.Windows.Forms.Label()
        Me.dtpDHour = New System.Windows.Forms.DateTimePicker()
        Me.lbM01 = New System.Windows.Forms.Label()
        Me.lbM02 = New System.Windows.Forms.Label()
        Me.dtpM_Hour = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sbarStripAlarmWiz = New System.Windows.Forms.StatusStrip()
        Me.sbarStatusAlarm = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sbarStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.picSkipAlarm = New System.Windows.Forms.PictureBox()
        Me.panHourly = New System.Windows.Forms.Panel()
        Me.lbH01 = New System.Windows.Forms.Label()
        Me.panDaily = New System.Windows.Forms.Panel()
        Me.panMonthly = New System.Windows.Forms.Panel()
        Me.ttipAlarm = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbSelectSound = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOnOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDaily, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHourly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMonthly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Mo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Tu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Su, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Th, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Fr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_Sa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picD_We, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sbarStripAlarmWiz.SuspendLayout()
        CType(Me.picSkipAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panHourly.SuspendLayout()
        Me.panDaily.SuspendLayout()
        Me.panMonthly.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbHead
        '
        Me.lbHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHead.BackColor = System.Drawing.Color.Transparent
        Me.lbHead.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lbHead.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHead.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbHead.Location = New System.Drawing.Point(1, 4)
        Me.lbHead.Name = "lbHead"
        Me.lbHead.Padding = New System.Windows.Forms.Padding(40, 0, 0, 2)
        Me.lbHead.Size = New System.Drawing.Size(649, 31)
        Me.lbHead.TabIndex = 140
        Me.lbHead.Text = "Reminders Setup Wizard"
        Me.lbHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picCancel
        '
        Me.picCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCancel.BackColor = System.Drawing.Color.Transparent
        Me.picCancel.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picCancel.Location = New System.Drawing.Point(595, 223)
        Me.picCancel.Name = "picCancel"
        Me.picCancel.Size = New System.Drawing.Size(30, 30)
        Me.picCancel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCancel.TabIndex = 139
        Me.picCancel.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(544, 223)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 138
        Me.picSave.TabStop = False
        '
        'picOnOff
        '
        Me.picOnOff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picOnOff.BackColor = System.Drawing.Color.Transparent
        Me.picOnOff.Image = CType(resources.GetObject("picOnOff.Image"), System.Drawing.Image)
        Me.picOnOff.Location = New System.Drawing.Point(565, 48)
        Me.picOnOff.Name = "picOnOff"
        Me.picOnOff.Size = New System.Drawing.Size(60, 26)
        Me.picOnOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picOnOff.TabIndex = 141
        Me.picOnOff.TabStop = False
        Me.ttipAlarm.SetToolTip(Me.picOnOff, "Turn Reminder On/Off " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "On + Off to Reset Reminders.")
        '
        'dtpNextDate
        '
        Me.dtpNextDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNextDate.Location = New System.Drawing.Point(142, 50)
        Me.dtpNextDate.Name = "dtpNextDate"
        Me.dtpNextDate.Size = New System.Drawing.Size(97, 22)
        Me.dtpNextDate.TabIndex = 143
        Me.dtpNextDate.Value = New Date(2013, 12, 22, 14, 42, 0, 0)
        '
        'dtpNextTime
        '
        Me.dtpNextTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpNextTime.Location = New System.Drawing.Point(267, 50)
        Me.dtpNextTime.Name = "dtpNextTime"
        Me.dtpNextTime.ShowUpDown = True
        Me.dtpNextTime.Size = New System.Drawing.Size(92, 22)
        Me.dtpNextTime.TabIndex = 144
        Me.dtpNextTime.Value = New Date(2013, 9, 21, 12, 42, 0, 0)
        '
        'lbHelp
        '
        Me.lbHelp.BackColor = System.Drawing.Color.Transparent
        Me.lbHelp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHelp.ForeColor = System.Drawing.Color.White
        Me.lbHelp.Location = New System.Drawing.Point(28, 191)
        Me.lbHelp.Name = "lbHelp"
        Me.lbHelp.Size = New System.Drawing.Size(499, 60)
        Me.lbHelp.TabIndex = 146
        Me.lbHelp.Text = resources.GetString("lbHelp.Text")
        Me.lbHelp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picDaily
        '
        Me.picDaily.BackColor = System.Drawing.Color.Transparent
        Me.picDaily.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picDaily.Image = My.Resources.Resources.optButtonDisabled
        Me.picDaily.Location = New System.Drawing.Point(185, 97)
        Me.picDaily.Name = "picDaily"
        Me.picDaily.Size = New System.Drawing.Size(22, 22)
        Me.picDaily.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picDaily.TabIndex = 122
        Me.picDaily.TabStop = False
        '
        'lbDaily
        '
        Me.lbDaily.BackColor = System.Drawing.Color.Transparent
        Me.lbDaily.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDaily.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbDaily.Location = New System.Drawing.Point(208, 99)
        Me.lbDaily.Name = "lbDaily"
        Me.lbDaily.Size = New System.Drawing.Size(110, 17)
        Me.lbDaily.TabIndex = 123
        Me.lbDaily.Text = "DAILY / WEEKLY"
        '
        'lbHourly
        '
        Me.lbHourly.BackColor = System.Drawing.Color.Transparent
        Me.lbHourly.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHourly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbHourly.Location = New System.Drawing.Point(67, 99)
        Me.lbHourly.Name = "lbHourly"
        Me.lbHourly.Size = New System.Drawing.Size(110, 17)
        Me.lbHourly.TabIndex = 117
        Me.lbHourly.Text = "HOURLY"
        '
        'picHourly
        '
        Me.picHourly.BackColor = System.Drawing.Color.Transparent
        Me.picHourly.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picHourly.Image = My.Resources.Resources.optButtonDisabled
        Me.picHourly.Location = New System.Drawing.Point(44, 97)
        Me.picHourly.Name = "picHourly"
        Me.picHourly.Size = New System.Drawing.Size(22, 22)
        Me.picHourly.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHourly.TabIndex = 116
        Me.picHourly.TabStop = False
        '
        'lbMonthly
        '
        Me.lbMonthly.BackColor = System.Drawing.Color.Transparent
        Me.lbMonthly.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbMonthly.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbMonthly.Location = New System.Drawing.Point(388, 99)
        Me.lbMonthly.Name = "lbMonthly"
        Me.lbMonthly.Size = New System.Drawing.Size(110, 17)
        Me.lbMonthly.TabIndex = 119
        Me.lbMonthly.Text = "MONTHLY"
        '
        'picMonthly
        '
        Me.picMonthly.BackColor = System.Drawing.Color.Transparent
        Me.picMonthly.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picMonthly.Image = My.Resources.Resources.optButtonDisabled
        Me.picMonthly.Location = New System.Drawing.Point(365, 97)
        Me.picMonthly.Name = "picMonthly"
        Me.picMonthly.Size = New System.Drawing.Size(22, 22)
        Me.picMonthly.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMonthly.TabIndex = 118
        Me.picMonthly.TabStop = False
        '
        'cmbM_Days
        '
        Me.cmbM_Days.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbM_Days.DropDownHeight = 120
        Me.cmbM_Days.DropDownWidth = 90
        Me.cmbM_Days.Enabled = False
        Me.cmbM_Days.FormattingEnabled = True
        Me.cmbM_Days.IntegralHeight = False
        Me.cmbM_Days.Items.AddRange(New Object() {"1st", "2nd", "3rd", "4th", "5th", "6th", "7th", "8th", "9th", "10th", "11th", "12th", "13th", "14th", "15th", "16th", "17th", "18th", "19th", "20th", "21st", "22nd", "23rd", "24th", "25th", "26th", "27th", "28th", "29th (or Last)", "30th (or Last)", "31th (or Last)"})
        Me.cmbM_Days.Location = New System.Drawing.Point(95, 8)
        Me.cmbM_Days.Name = "cmbM_Days"
        Me.cmbM_Days.Size = New System.Drawing.Size(101, 21)
        Me.cmbM_Days.TabIndex = 127
        '
        'cmbHMinutes
        '
        Me.cmbHMinutes.DropDownHeight = 120
        Me.cmbHMinutes.Enabled = False
        Me.cmbHMinutes.FormattingEnabled = True
        Me.cmbHMinutes.IntegralHeight = False
        Me.cmbHMinutes.Location = New System.Drawing.Point(46, 6)
        Me.cmbHMinutes.Name = "cmbHMinutes"
        Me.cmbHMinutes.Size = New System.Drawing.Size(82, 21)
        Me.cmbHMinutes.TabIndex = 126
        '
        'lbRepeat
        '
        Me.lbRepeat.AutoSize = True
        Me.lbRepeat.BackColor = System.Drawing.Color.Transparent
        Me.lbRepeat.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbRepeat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbRepeat.Location = New System.Drawing.Point(430, 52)
        Me.lbRepeat.Name = "lbRepeat"
        Me.lbRepeat.Size = New System.Drawing.Size(102, 17)
        Me.lbRepeat.TabIndex = 125
        Me.lbRepeat.Text = "REPEAT ALARM"
        Me.ttipAlarm.SetToolTip(Me.lbRepeat, "Schedule Reoccurring Reminder")
        '
        'picRepeat
        '
        Me.picRepeat.BackColor = System.Drawing.Color.Transparent
        Me.picRepeat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picRepeat.Image = My.Resources.Resources.chkBox18NotSure
        Me.picRepeat.Location = New System.Drawing.Point(406, 50)
        Me.picRepeat.Name = "picRepeat"
        Me.picRepeat.Size = New System.Drawing.Size(22, 22)
        Me.picRepeat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picRepeat.TabIndex = 124
        Me.picRepeat.TabStop = False
        Me.ttipAlarm.SetToolTip(Me.picRepeat, "Schedule Reoccurring Reminder")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(23, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 15)
        Me.Label1.TabIndex = 146
        Me.Label1.Text = "NEXT SCHEDULED"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(242, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(22, 15)
        Me.Label3.TabIndex = 147
        Me.Label3.Text = "AT"
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picClose.Location = New System.Drawing.Point(619, 7)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(24, 24)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 148
        Me.picClose.TabStop = False
        '
        'lbSoundOn
        '
        Me.lbSoundOn.AutoSize = True
        Me.lbSoundOn.BackColor = System.Drawing.Color.Transparent
        Me.lbSoundOn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSoundOn.ForeColor = System.Drawing.Color.FromArgb(CType(CType(22, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(84, Byte), Integer))
        Me.lbSoundOn.Location = New System.Drawing.Point(568, 94)
        Me.lbSoundOn.Name = "lbSoundOn"
        Me.lbSoundOn.Size = New System.Drawing.Size(53, 17)
        Me.lbSoundOn.TabIndex = 150
        Me.lbSoundOn.Text = "SOUND"
        Me.ttipAlarm.SetToolTip(Me.lbSoundOn, "Add Sound Alarm")
        '
        'picSound
        '
        Me.picSound.BackColor = System.Drawing.Color.Transparent
        Me.picSound.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSound.Image = My.Resources.Resources.chkBox18Check
        Me.picSound.Location = New System.Drawing.Point(544, 92)
        Me.picSound.Name = "picSound"
        Me.picSound.Size = New System.Drawing.Size(22, 22)
        Me.picSound.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSound.TabIndex = 149
        Me.picSound.TabStop = False
        Me.ttipAlarm.SetToolTip(Me.picSound, "Add Sound Alarm")
        '
        'lbH02
        '
        Me.lbH02.AutoSize = True
        Me.lbH02.BackColor = System.Drawing.Color.Transparent
        Me.lbH02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbH02.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbH02.Location = New System.Drawing.Point(132, 8)
        Me.lbH02.Name = "lbH02"
        Me.lbH02.Size = New System.Drawing.Size(168, 17)
        Me.lbH02.TabIndex = 152
        Me.lbH02.Text = "MINUTES PAST THE HOUR"
        Me.lbH02.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpHStartHour
        '
        Me.dtpHStartHour.Enabled = False
        Me.dtpHStartHour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpHStartHour.Location = New System.Drawing.Point(135, 35)
        Me.dtpHStartHour.Name = "dtpHStartHour"
        Me.dtpHStartHour.ShowUpDown = True
        Me.dtpHStartHour.Size = New System.Drawing.Size(126, 22)
        Me.dtpHStartHour.TabIndex = 153
        Me.dtpHStartHour.Value = New Date(2013, 9, 20, 9, 0, 0, 0)
        '
        'dtpHEndHour
        '
        Me.dtpHEndHour.Enabled = False
        Me.dtpHEndHour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpHEndHour.Location = New System.Drawing.Point(303, 35)
        Me.dtpHEndHour.Name = "dtpHEndHour"
        Me.dtpHEndHour.ShowUpDown = True
        Me.dtpHEndHour.Size = New System.Drawing.Size(126, 22)
        Me.dtpHEndHour.TabIndex = 154
        Me.dtpHEndHour.Value = New Date(2013, 9, 20, 17, 0, 0, 0)
        '
        'lbH03
        '
        Me.lbH03.AutoSize = True
        Me.lbH03.BackColor = System.Drawing.Color.Transparent
        Me.lbH03.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbH03.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbH03.Location = New System.Drawing.Point(14, 37)
        Me.lbH03.Name = "lbH03"
        Me.lbH03.Size = New System.Drawing.Size(115, 17)
        Me.lbH03.TabIndex = 155
        Me.lbH03.Text = "BETWEEN HOURS"
        Me.lbH03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbH04
        '
        Me.lbH04.AutoSize = True
        Me.lbH04.BackColor = System.Drawing.Color.Transparent
        Me.lbH04.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbH04.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbH04.Location = New System.Drawing.Point(264, 37)
        Me.lbH04.Name = "lbH04"
        Me.lbH04.Size = New System.Drawing.Size(36, 17)
        Me.lbH04.TabIndex = 156
        Me.lbH04.Text = "AND"
        Me.lbH04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbD_Mo
        '
        Me.lbD_Mo.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Mo.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Mo.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Mo.Location = New System.Drawing.Point(42, 11)
        Me.lbD_Mo.Name = "lbD_Mo"
        Me.lbD_Mo.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Mo.TabIndex = 129
        Me.lbD_Mo.Text = "Mo."
        '
        'picD_Mo
        '
        Me.picD_Mo.BackColor = System.Drawing.Color.Transparent
        Me.picD_Mo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Mo.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Mo.Location = New System.Drawing.Point(18, 8)
        Me.picD_Mo.Name = "picD_Mo"
        Me.picD_Mo.Size = New System.Drawing.Size(22, 22)
        Me.picD_Mo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Mo.TabIndex = 128
        Me.picD_Mo.TabStop = False
        '
        'lbD_Tu
        '
        Me.lbD_Tu.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Tu.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Tu.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Tu.Location = New System.Drawing.Point(109, 11)
        Me.lbD_Tu.Name = "lbD_Tu"
        Me.lbD_Tu.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Tu.TabIndex = 131
        Me.lbD_Tu.Text = "Tu."
        '
        'picD_Tu
        '
        Me.picD_Tu.BackColor = System.Drawing.Color.Transparent
        Me.picD_Tu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Tu.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Tu.Location = New System.Drawing.Point(86, 8)
        Me.picD_Tu.Name = "picD_Tu"
        Me.picD_Tu.Size = New System.Drawing.Size(22, 22)
        Me.picD_Tu.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Tu.TabIndex = 130
        Me.picD_Tu.TabStop = False
        '
        'lbD_Su
        '
        Me.lbD_Su.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Su.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Su.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Su.Location = New System.Drawing.Point(434, 11)
        Me.lbD_Su.Name = "lbD_Su"
        Me.lbD_Su.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Su.TabIndex = 135
        Me.lbD_Su.Text = "Su."
        '
        'picD_Su
        '
        Me.picD_Su.BackColor = System.Drawing.Color.Transparent
        Me.picD_Su.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Su.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Su.Location = New System.Drawing.Point(411, 8)
        Me.picD_Su.Name = "picD_Su"
        Me.picD_Su.Size = New System.Drawing.Size(22, 22)
        Me.picD_Su.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Su.TabIndex = 134
        Me.picD_Su.TabStop = False
        '
        'lbD_Th
        '
        Me.lbD_Th.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Th.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Th.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Th.Location = New System.Drawing.Point(239, 11)
        Me.lbD_Th.Name = "lbD_Th"
        Me.lbD_Th.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Th.TabIndex = 133
        Me.lbD_Th.Text = "Th."
        '
        'picD_Th
        '
        Me.picD_Th.BackColor = System.Drawing.Color.Transparent
        Me.picD_Th.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Th.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Th.Location = New System.Drawing.Point(216, 8)
        Me.picD_Th.Name = "picD_Th"
        Me.picD_Th.Size = New System.Drawing.Size(22, 22)
        Me.picD_Th.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Th.TabIndex = 132
        Me.picD_Th.TabStop = False
        '
        'lbD_Fr
        '
        Me.lbD_Fr.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Fr.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Fr.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Fr.Location = New System.Drawing.Point(304, 11)
        Me.lbD_Fr.Name = "lbD_Fr"
        Me.lbD_Fr.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Fr.TabIndex = 139
        Me.lbD_Fr.Text = "Fr."
        '
        'picD_Fr
        '
        Me.picD_Fr.BackColor = System.Drawing.Color.Transparent
        Me.picD_Fr.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Fr.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Fr.Location = New System.Drawing.Point(281, 8)
        Me.picD_Fr.Name = "picD_Fr"
        Me.picD_Fr.Size = New System.Drawing.Size(22, 22)
        Me.picD_Fr.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Fr.TabIndex = 138
        Me.picD_Fr.TabStop = False
        '
        'lbD_Sa
        '
        Me.lbD_Sa.BackColor = System.Drawing.Color.Transparent
        Me.lbD_Sa.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_Sa.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_Sa.Location = New System.Drawing.Point(369, 11)
        Me.lbD_Sa.Name = "lbD_Sa"
        Me.lbD_Sa.Size = New System.Drawing.Size(36, 17)
        Me.lbD_Sa.TabIndex = 137
        Me.lbD_Sa.Text = "Sa."
        '
        'picD_Sa
        '
        Me.picD_Sa.BackColor = System.Drawing.Color.Transparent
        Me.picD_Sa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_Sa.Image = My.Resources.Resources.chkBox18Check
        Me.picD_Sa.Location = New System.Drawing.Point(346, 8)
        Me.picD_Sa.Name = "picD_Sa"
        Me.picD_Sa.Size = New System.Drawing.Size(22, 22)
        Me.picD_Sa.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_Sa.TabIndex = 136
        Me.picD_Sa.TabStop = False
        '
        'lbD_We
        '
        Me.lbD_We.BackColor = System.Drawing.Color.Transparent
        Me.lbD_We.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD_We.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD_We.Location = New System.Drawing.Point(174, 11)
        Me.lbD_We.Name = "lbD_We"
        Me.lbD_We.Size = New System.Drawing.Size(36, 17)
        Me.lbD_We.TabIndex = 141
        Me.lbD_We.Text = "We."
        '
        'picD_We
        '
        Me.picD_We.BackColor = System.Drawing.Color.Transparent
        Me.picD_We.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picD_We.Image = My.Resources.Resources.chkBox18Check
        Me.picD_We.Location = New System.Drawing.Point(151, 8)
        Me.picD_We.Name = "picD_We"
        Me.picD_We.Size = New System.Drawing.Size(22, 22)
        Me.picD_We.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picD_We.TabIndex = 140
        Me.picD_We.TabStop = False
        '
        'lbD01
        '
        Me.lbD01.AutoSize = True
        Me.lbD01.BackColor = System.Drawing.Color.Transparent
        Me.lbD01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbD01.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbD01.Location = New System.Drawing.Point(15, 40)
        Me.lbD01.Name = "lbD01"
        Me.lbD01.Size = New System.Drawing.Size(169, 17)
        Me.lbD01.TabIndex = 142
        Me.lbD01.Text = "EVERY SELECTED DAY.   AT"
        '
        'dtpDHour
        '
        Me.dtpDHour.Enabled = False
        Me.dtpDHour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpDHour.Location = New System.Drawing.Point(190, 37)
        Me.dtpDHour.Name = "dtpDHour"
        Me.dtpDHour.ShowUpDown = True
        Me.dtpDHour.Size = New System.Drawing.Size(109, 22)
        Me.dtpDHour.TabIndex = 145
        Me.dtpDHour.Value = New Date(2013, 9, 20, 9, 0, 0, 0)
        '
        'lbM01
        '
        Me.lbM01.AutoSize = True
        Me.lbM01.BackColor = System.Drawing.Color.Transparent
        Me.lbM01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbM01.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbM01.Location = New System.Drawing.Point(15, 9)
        Me.lbM01.Name = "lbM01"
        Me.lbM01.Size = New System.Drawing.Size(70, 17)
        Me.lbM01.TabIndex = 147
        Me.lbM01.Text = "ON EVERY"
        '
        'lbM02
        '
        Me.lbM02.AutoSize = True
        Me.lbM02.BackColor = System.Drawing.Color.Transparent
        Me.lbM02.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbM02.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbM02.Location = New System.Drawing.Point(202, 9)
        Me.lbM02.Name = "lbM02"
        Me.lbM02.Size = New System.Drawing.Size(176, 17)
        Me.lbM02.TabIndex = 148
        Me.lbM02.Text = "DAY OF THE MONTH      AT"
        '
        'dtpM_Hour
        '
        Me.dtpM_Hour.Enabled = False
        Me.dtpM_Hour.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpM_Hour.Location = New System.Drawing.Point(384, 8)
        Me.dtpM_Hour.Name = "dtpM_Hour"
        Me.dtpM_Hour.ShowUpDown = True
        Me.dtpM_Hour.Size = New System.Drawing.Size(105, 22)
        Me.dtpM_Hour.TabIndex = 149
        Me.dtpM_Hour.Value = New Date(2013, 9, 20, 0, 46, 0, 0)
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(18, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(40, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(116, 15)
        Me.Label5.TabIndex = 157
        Me.Label5.Text = "REPEAT FREQUENCY"
        '
        'sbarStripAlarmWiz
        '
        Me.sbarStripAlarmWiz.BackgroundImage = My.Resources.Resources.BlackGlossy40
        Me.sbarStripAlarmWiz.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStripAlarmWiz.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.sbarStatusAlarm})
        Me.sbarStripAlarmWiz.Location = New System.Drawing.Point(0, 278)
        Me.sbarStripAlarmWiz.Name = "sbarStripAlarmWiz"
        Me.sbarStripAlarmWiz.Size = New System.Drawing.Size(650, 22)
        Me.sbarStripAlarmWiz.TabIndex = 159
        Me.sbarStripAlarmWiz.Text = "StatusStrip1"
        '
        'sbarStatusAlarm
        '
        Me.sbarStatusAlarm.ForeColor = System.Drawing.Color.Gainsboro
        Me.sbarStatusAlarm.Name = "sbarStatusAlarm"
        Me.sbarStatusAlarm.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatusAlarm.Text = "Ready"
        '
        'sbarStatus
        '
        Me.sbarStatus.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.sbarStatus.Name = "sbarStatus"
        Me.sbarStatus.Size = New System.Drawing.Size(39, 17)
        Me.sbarStatus.Text = "Ready"
        '
        'picSkipAlarm
        '
        Me.picSkipAlarm.BackColor = System.Drawing.Color.Transparent
        Me.picSkipAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.picSkipAlarm.Image = My.Resources.Resources.btnSkip30_Disabled
        Me.picSkipAlarm.Location = New System.Drawing.Point(365, 49)
        Me.picSkipAlarm.Name = "picSkipAlarm"
        Me.picSkipAlarm.Size = New System.Drawing.Size(25, 25)
        Me.picSkipAlarm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSkipAlarm.TabIndex = 160
        Me.picSkipAlarm.TabStop = False
        Me.ttipAlarm.SetToolTip(Me.picSkipAlarm, "Skip To Next Reminder")
        '
        'panHourly
        '
        Me.panHourly.BackColor = System.Drawing.Color.Transparent
        Me.panHourly.Controls.Add(Me.lbH01)
        Me.panHourly.Controls.Add(Me.dtpHEndHour)
        Me.panHourly.Controls.Add(Me.lbH04)
        Me.panHourly.Controls.Add(Me.dtpHStartHour)
        Me.panHourly.Controls.Add(Me.lbH03)
        Me.panHourly.Controls.Add(Me.cmbHMinutes)
        Me.panHourly.Controls.Add(Me.lbH02)
        Me.panHourly.Location = New System.Drawing.Point(26, 122)
        Me.panHourly.Name = "panHourly"
        Me.panHourly.Size = New System.Drawing.Size(495, 70)
        Me.panHourly.TabIndex = 161
        '
        'lbH01
        '
        Me.lbH01.AutoSize = True
        Me.lbH01.BackColor = System.Drawing.Color.Transparent
        Me.lbH01.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbH01.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbH01.Location = New System.Drawing.Point(15, 8)
        Me.lbH01.Name = "lbH01"
        Me.lbH01.Size = New System.Drawing.Size(27, 17)
        Me.lbH01.TabIndex = 157
        Me.lbH01.Text = "AT:"
        Me.lbH01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'panDaily
        '
        Me.panDaily.BackColor = System.Drawing.Color.Transparent
        Me.panDaily.Controls.Add(Me.picD_We)
        Me.panDaily.Controls.Add(Me.picD_Fr)
        Me.panDaily.Controls.Add(Me.lbD_Sa)
        Me.panDaily.Controls.Add(Me.lbD_Fr)
        Me.panDaily.Controls.Add(Me.picD_Sa)
        Me.panDaily.Controls.Add(Me.lbD_Su)
        Me.panDaily.Controls.Add(Me.picD_Su)
        Me.panDaily.Controls.Add(Me.picD_Th)
        Me.panDaily.Controls.Add(Me.picD_Tu)
        Me.panDaily.Controls.Add(Me.picD_Mo)
        Me.panDaily.Controls.Add(Me.lbD_Tu)
        Me.panDaily.Controls.Add(Me.lbD_Mo)
        Me.panDaily.Controls.Add(Me.lbD_Th)
        Me.panDaily.Controls.Add(Me.lbD_We)
        Me.panDaily.Controls.Add(Me.lbD01)
        Me.panDaily.Controls.Add(Me.dtpDHour)
        Me.panDaily.Location = New System.Drawing.Point(26, 122)
        Me.panDaily.Name = "panDaily"
        Me.panDaily.Size = New System.Drawing.Size(495, 70)
        Me.panDaily.TabIndex = 162
        Me.panDaily.Visible = False
        '
        'panMonthly
        '
        Me.panMonthly.BackColor = System.Drawing.Color.Transparent
        Me.panMonthly.Controls.Add(Me.lbM02)
        Me.panMonthly.Controls.Add(Me.cmbM_Days)
        Me.panMonthly.Controls.Add(Me.dtpM_Hour)
        Me.panMonthly.Controls.Add(Me.lbM01)
        Me.panMonthly.Location = New System.Drawing.Point(26, 122)
        Me.panMonthly.Name = "panMonthly"
        Me.panMonthly.Size = New System.Drawing.Size(495, 43)
        Me.panMonthly.TabIndex = 163
        Me.panMonthly.Visible = False
        '
        'lbSelectSound
        '
        Me.lbSelectSound.BackColor = System.Drawing.Color.Transparent
        Me.lbSelectSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbSelectSound.Font = New System.Drawing.Font("Segoe UI Semibold", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbSelectSound.ForeColor = System.Drawing.Color.SpringGreen
        Me.lbSelectSound.Location = New System.Drawing.Point(0, 0)
        Me.lbSelectSound.Name = "lbSelectSound"
        Me.lbSelectSound.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.lbSelectSound.Size = New System.Drawing.Size(80, 28)
        Me.lbSelectSound.TabIndex = 164
        Me.lbSelectSound.Text = "SELECT" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SOUND"
        Me.lbSelectSound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BackgroundImage = My.Resources.Resources.bntSelectSound
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel1.Controls.Add(Me.lbSelectSound)
        Me.Panel1.Location = New System.Drawing.Point(544, 114)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(80, 28)
        Me.Panel1.TabIndex = 165
        '
        'wizAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(650, 300)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.picSkipAlarm)
        Me.Controls.Add(Me.sbarStripAlarmWiz)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.picDaily)
        Me.Controls.Add(Me.lbDaily)
        Me.Controls.Add(Me.lbHourly)
        Me.Controls.Add(Me.picHourly)
        Me.Controls.Add(Me.lbMonthly)
        Me.Controls.Add(Me.picMonthly)
        Me.Controls.Add(Me.lbSoundOn)
        Me.Controls.Add(Me.picSound)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbRepeat)
        Me.Controls.Add(Me.picRepeat)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpNextTime)
        Me.Controls.Add(Me.dtpNextDate)
        Me.Controls.Add(Me.picOnOff)
        Me.Controls.Add(Me.lbHead)
        Me.Controls.Add(Me.picCancel)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.lbHelp)
        Me.Controls.Add(Me.panHourly)
        Me.Controls.Add(Me.panMonthly)
        Me.Controls.Add(Me.panDaily)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "wizAlarm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "wizAlarm"
        Me.TopMost = True
        CType(Me.picCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOnOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDaily, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHourly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMonthly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRepeat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Mo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Tu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Su, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Th, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Fr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_Sa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picD_We, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sbarStripAlarmWiz.ResumeLayout(False)
        Me.sbarStripAlarmWiz.PerformLayout()
        CType(Me.picSkipAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panHourly.ResumeLayout(False)
        Me.panHourly.PerformLayout()
        Me.panDaily.ResumeLayout(False)
        Me.panDaily.PerformLayout()
        Me.panMonthly.ResumeLayout(False)
        Me.panMonthly.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbHead As System.Windows.Forms.Label
    Friend WithEvents picCancel As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents picOnOff As System.Windows.Forms.PictureBox
    Friend WithEvents dtpNextDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpNextTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents picDaily As System.Windows.Forms.PictureBox
    Friend WithEvents lbDaily As System.Windows.Forms.Label
    Friend WithEvents lbHourly As System.Windows.Forms.Label
    Friend WithEvents picHourly As System.Windows.Forms.PictureBox
    Friend WithEvents lbMonthly As System.Windows.Forms.Label
    Friend WithEvents picMonthly As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbM_Days As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHMinutes As System.Windows.Forms.ComboBox
    Friend WithEvents lbRepeat As System.Windows.Forms.Label
    Friend WithEvents picRepeat As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbSoundOn As System.Windows.Forms.Label
    Friend WithEvents picSound As System.Windows.Forms.PictureBox
    Friend WithEvents dtpM_Hour As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbM02 As System.Windows.Forms.Label
    Friend WithEvents lbM01 As System.Windows.Forms.Label
    Friend WithEvents lbHelp As System.Windows.Forms.Label
    Friend WithEvents lbH02 As System.Windows.Forms.Label
    Friend WithEvents dtpHStartHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpHEndHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents lbH03 As System.Windows.Forms.Label
    Friend WithEvents lbH04 As System.Windows.Forms.Label
    Friend WithEvents lbD_Mo As System.Windows.Forms.Label
    Friend WithEvents picD_Mo As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_Tu As System.Windows.Forms.Label
    Friend WithEvents picD_Tu As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_Su As System.Windows.Forms.Label
    Friend WithEvents picD_Su As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_Th As System.Windows.Forms.Label
    Friend WithEvents picD_Th As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_Fr As System.Windows.Forms.Label
    Friend WithEvents picD_Fr As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_Sa As System.Windows.Forms.Label
    Friend WithEvents picD_Sa As System.Windows.Forms.PictureBox
    Friend WithEvents lbD_We As System.Windows.Forms.Label
    Friend WithEvents picD_We As System.Windows.Forms.PictureBox
    Friend WithEvents lbD01 As System.Windows.Forms.Label
    Friend WithEvents dtpDHour As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sbarStripAlarmWiz As System.Windows.Forms.StatusStrip
    Friend WithEvents sbarStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents picSkipAlarm As System.Windows.Forms.PictureBox
    Friend WithEvents panHourly As System.Windows.Forms.Panel
    Friend WithEvents lbH01 As System.Windows.Forms.Label
    Friend WithEvents panDaily As System.Windows.Forms.Panel
    Friend WithEvents panMonthly As System.Windows.Forms.Panel
    Friend WithEvents ttipAlarm As System.Windows.Forms.ToolTip
    Friend WithEvents sbarStatusAlarm As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lbSelectSound As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
