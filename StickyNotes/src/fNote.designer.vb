Partial Class fNote
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fNote))
        Me.lbHead = New System.Windows.Forms.Label()
        Me.mnuContextTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCPin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRollUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMinimize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCColorFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCPinAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCUnPinAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRollUpAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCUnRollAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCDeleteAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCMinimizeAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCGoTo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCCloseAllButThis = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCWordWrap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCAutoSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCShowTips = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCLoadAtStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBuy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextClose = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCCloseCurrent = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCCloseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.lbStatus = New System.Windows.Forms.Label()
        Me.picRollUp = New System.Windows.Forms.PictureBox()
        Me.picPin = New System.Windows.Forms.PictureBox()
        Me.picSize = New System.Windows.Forms.PictureBox()
        Me.picBuy = New System.Windows.Forms.PictureBox()
        Me.picTools = New System.Windows.Forms.PictureBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picUnLock = New System.Windows.Forms.PictureBox()
        Me.ttipNote = New System.Windows.Forms.ToolTip(Me.components)
        Me.txNoteRT = New System.Windows.Forms.RichTextBox()
        Me.mnuCNoteBox = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCBoxUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCBoxCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxDeleteText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxDeleteLine = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpecialCharactersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC149 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC133 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC174 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC169 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC153 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC128 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC162 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC163 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC167 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC182 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC188 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC189 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC190 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC247 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC181 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuC_SC248 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCBoxSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxCopyAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxCutAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxDeleteAllText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCBoxNewNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxPin = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxRollUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxDeleteNote = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxMinimize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxColorFont = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCBoxWWrap = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxASize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCBoxShowTips = New System.Windows.Forms.ToolStripMenuItem()
        Me.picAlarm = New System.Windows.Forms.PictureBox()
        Me.mnuCAlarm = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCA_Snooze = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCA_Cancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCA_Reschedule = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCA_Skip = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCA_Mute = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.mnuContextTools.SuspendLayout()
        Me.mnuContextClose.SuspendLayout()
        CType(Me.picRollUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBuy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUnLock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuCNoteBox.SuspendLayout()
        CType(Me.picAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuCAlarm.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbHead
        '
        Me.lbHead.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lbHead.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.lbHead.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbHead.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbHead.Location = New System.Drawing.Point(0, 0)
        Me.lbHead.Name = "lbHead"
        Me.lbHead.Padding = New System.Windows.Forms.Padding(60, 2, 55, 0)
        Me.lbHead.Size = New System.Drawing.Size(299, 26)
        Me.lbHead.TabIndex = 2
        Me.lbHead.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuContextTools
        '
        Me.mnuContextTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCNew, Me.mnuCPin, Me.mnuCRollUp, Me.mnuCDelete, Me.mnuCMinimize, Me.mnuCColorFont, Me.ToolStripSeparator1, Me.mnuCPinAll, Me.mnuCUnPinAll, Me.mnuCRollUpAll, Me.mnuCUnRollAll, Me.mnuCDeleteAll, Me.mnuCMinimizeAll, Me.mnuCGoTo, Me.mnuCCloseAllButThis, Me.ToolStripSeparator2, Me.mnuCWordWrap, Me.mnuCAutoSize, Me.mnuCShowTips, Me.mnuCLoadAtStartup, Me.ToolStripSeparator3, Me.mnuCAbout, Me.mnuCRegister, Me.mnuCBuy})
        Me.mnuContextTools.Name = "mnuContextTools"
        Me.mnuContextTools.Size = New System.Drawing.Size(224, 484)
        '
        'mnuCNew
        '
        Me.mnuCNew.Image = My.Resources.Resources.mnuPlusGreen
        Me.mnuCNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCNew.Name = "mnuCNew"
        Me.mnuCNew.Size = New System.Drawing.Size(223, 22)
        Me.mnuCNew.Text = "New Note"
        '
        'mnuCPin
        '
        Me.mnuCPin.Image = My.Resources.Resources.mnuPin18
        Me.mnuCPin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCPin.Name = "mnuCPin"
        Me.mnuCPin.Size = New System.Drawing.Size(223, 22)
        Me.mnuCPin.Text = "Pin On Top"
        '
        'mnuCRollUp
        '
        Me.mnuCRollUp.Image = My.Resources.Resources.mnuRollUp18
        Me.mnuCRollUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCRollUp.Name = "mnuCRollUp"
        Me.mnuCRollUp.Size = New System.Drawing.Size(223, 22)
        Me.mnuCRollUp.Text = "Roll-Up"
        '
        'mnuCDelete
        '
        Me.mnuCDelete.Image = My.Resources.Resources.mnuDelete
        Me.mnuCDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCDelete.Name = "mnuCDelete"
        Me.mnuCDelete.Size = New System.Drawing.Size(223, 22)
        Me.mnuCDelete.Text = "Delete Note"
        '
        'mnuCMinimize
        '
        Me.mnuCMinimize.Image = My.Resources.Resources.mnuMinimize
        Me.mnuCMinimize.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCMinimize.Name = "mnuCMinimize"
        Me.mnuCMinimize.Size = New System.Drawing.Size(223, 22)
        Me.mnuCMinimize.Text = "Minimize"
        '
        'mnuCColorFont
        '
        Me.mnuCColorFont.Image = My.Resources.Resources.mnuColorFont
        Me.mnuCColorFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCColorFont.Name = "mnuCColorFont"
        Me.mnuCColorFont.Size = New System.Drawing.Size(223, 22)
        Me.mnuCColorFont.Text = "Font && Color"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(220, 6)
        '
        'mnuCPinAll
        '
        Me.mnuCPinAll.Name = "mnuCPinAll"
        Me.mnuCPinAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCPinAll.Text = "Pin All On Top"
        '
        'mnuCUnPinAll
        '
        Me.mnuCUnPinAll.Name = "mnuCUnPinAll"
        Me.mnuCUnPinAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCUnPinAll.Text = "Un-Pin All"
        '
        'mnuCRollUpAll
        '
        Me.mnuCRollUpAll.Name = "mnuCRollUpAll"
        Me.mnuCRollUpAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCRollUpAll.Text = "Roll-Up All"
        '
        'mnuCUnRollAll
        '
        Me.mnuCUnRollAll.Name = "mnuCUnRollAll"
        Me.mnuCUnRollAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCUnRollAll.Text = "Un-Roll All"
        '
        'mnuCDeleteAll
        '
        Me.mnuCDeleteAll.Name = "mnuCDeleteAll"
        Me.mnuCDeleteAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCDeleteAll.Text = "Delete All Notes"
        '
        'mnuCMinimizeAll
        '
        Me.mnuCMinimizeAll.Name = "mnuCMinimizeAll"
        Me.mnuCMinimizeAll.Size = New System.Drawing.Size(223, 22)
        Me.mnuCMinimizeAll.Text = "Minimize All"
        '
        'mnuCGoTo
        '
        Me.mnuCGoTo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCGoTo.Name = "mnuCGoTo"
        Me.mnuCGoTo.Size = New System.Drawing.Size(223, 22)
        Me.mnuCGoTo.Text = "Select Note (Go To)"
        '
        'mnuCCloseAllButThis
        '
        Me.mnuCCloseAllButThis.Name = "mnuCCloseAllButThis"
        Me.mnuCCloseAllButThis.Size = New System.Drawing.Size(223, 22)
        Me.mnuCCloseAllButThis.Text = "Close All But This"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(220, 6)
        '
        'mnuCWordWrap
        '
        Me.mnuCWordWrap.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCWordWrap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCWordWrap.Name = "mnuCWordWrap"
        Me.mnuCWordWrap.Size = New System.Drawing.Size(223, 22)
        Me.mnuCWordWrap.Text = "Word Wrap"
        '
        'mnuCAutoSize
        '
        Me.mnuCAutoSize.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCAutoSize.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCAutoSize.Name = "mnuCAutoSize"
        Me.mnuCAutoSize.Size = New System.Drawing.Size(223, 22)
        Me.mnuCAutoSize.Text = "Auto-Size"
        '
        'mnuCShowTips
        '
        Me.mnuCShowTips.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCShowTips.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCShowTips.Name = "mnuCShowTips"
        Me.mnuCShowTips.Size = New System.Drawing.Size(223, 22)
        Me.mnuCShowTips.Text = "Show Tips"
        '
        'mnuCLoadAtStartup
        '
        Me.mnuCLoadAtStartup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCLoadAtStartup.Name = "mnuCLoadAtStartup"
        Me.mnuCLoadAtStartup.Size = New System.Drawing.Size(223, 22)
        Me.mnuCLoadAtStartup.Text = "Load When Computer Starts"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(220, 6)
        '
        'mnuCAbout
        '
        Me.mnuCAbout.Name = "mnuCAbout"
        Me.mnuCAbout.Size = New System.Drawing.Size(223, 22)
        Me.mnuCAbout.Text = "About"
        '
        'mnuCRegister
        '
        Me.mnuCRegister.Name = "mnuCRegister"
        Me.mnuCRegister.Size = New System.Drawing.Size(223, 22)
        Me.mnuCRegister.Text = "Registration"
        '
        'mnuCBuy
        '
        Me.mnuCBuy.Name = "mnuCBuy"
        Me.mnuCBuy.Size = New System.Drawing.Size(223, 22)
        Me.mnuCBuy.Text = "Buy License Key"
        '
        'mnuContextClose
        '
        Me.mnuContextClose.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCCloseCurrent, Me.mnuCCloseAll})
        Me.mnuContextClose.Name = "mnuContextClose"
        Me.mnuContextClose.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.mnuContextClose.Size = New System.Drawing.Size(151, 56)
        '
        'mnuCCloseCurrent
        '
        Me.mnuCCloseCurrent.Image = CType(resources.GetObject("mnuCCloseCurrent.Image"), System.Drawing.Image)
        Me.mnuCCloseCurrent.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCCloseCurrent.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCCloseCurrent.Name = "mnuCCloseCurrent"
        Me.mnuCCloseCurrent.Size = New System.Drawing.Size(150, 26)
        Me.mnuCCloseCurrent.Text = "Close Current"
        '
        'mnuCCloseAll
        '
        Me.mnuCCloseAll.Image = CType(resources.GetObject("mnuCCloseAll.Image"), System.Drawing.Image)
        Me.mnuCCloseAll.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCCloseAll.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuCCloseAll.Name = "mnuCCloseAll"
        Me.mnuCCloseAll.Size = New System.Drawing.Size(150, 26)
        Me.mnuCCloseAll.Text = "Close All"
        '
        'lbStatus
        '
        Me.lbStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.lbStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lbStatus.Location = New System.Drawing.Point(0, 124)
        Me.lbStatus.Name = "lbStatus"
        Me.lbStatus.Padding = New System.Windows.Forms.Padding(2, 5, 54, 3)
        Me.lbStatus.Size = New System.Drawing.Size(300, 26)
        Me.lbStatus.TabIndex = 6
        Me.lbStatus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picRollUp
        '
        Me.picRollUp.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.picRollUp.Image = My.Resources.Resources.btnRollUp30
        Me.picRollUp.Location = New System.Drawing.Point(31, 3)
        Me.picRollUp.Name = "picRollUp"
        Me.picRollUp.Size = New System.Drawing.Size(20, 20)
        Me.picRollUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRollUp.TabIndex = 9
        Me.picRollUp.TabStop = False
        '
        'picPin
        '
        Me.picPin.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.picPin.Image = CType(resources.GetObject("picPin.Image"), System.Drawing.Image)
        Me.picPin.Location = New System.Drawing.Point(3, 3)
        Me.picPin.Name = "picPin"
        Me.picPin.Size = New System.Drawing.Size(20, 20)
        Me.picPin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picPin.TabIndex = 1
        Me.picPin.TabStop = False
        '
        'picSize
        '
        Me.picSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.picSize.Cursor = System.Windows.Forms.Cursors.SizeNWSE
        Me.picSize.Image = CType(resources.GetObject("picSize.Image"), System.Drawing.Image)
        Me.picSize.Location = New System.Drawing.Point(276, 126)
        Me.picSize.Name = "picSize"
        Me.picSize.Size = New System.Drawing.Size(22, 22)
        Me.picSize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSize.TabIndex = 5
        Me.picSize.TabStop = False
        '
        'picBuy
        '
        Me.picBuy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBuy.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.picBuy.Cursor = System.Windows.Forms.Cursors.Default
        Me.picBuy.Image = My.Resources.Resources.btnBuy30
        Me.picBuy.Location = New System.Drawing.Point(207, 89)
        Me.picBuy.Name = "picBuy"
        Me.picBuy.Size = New System.Drawing.Size(30, 30)
        Me.picBuy.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBuy.TabIndex = 8
        Me.picBuy.TabStop = False
        Me.picBuy.Visible = False
        '
        'picTools
        '
        Me.picTools.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picTools.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.picTools.Image = My.Resources.Resources.btnGear26
        Me.picTools.Location = New System.Drawing.Point(249, 3)
        Me.picTools.Name = "picTools"
        Me.picTools.Size = New System.Drawing.Size(20, 20)
        Me.picTools.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picTools.TabIndex = 4
        Me.picTools.TabStop = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(200, Byte), Integer))
        Me.picClose.ContextMenuStrip = Me.mnuContextClose
        Me.picClose.Image = My.Resources.Resources.btnCancel_XRed30
        Me.picClose.Location = New System.Drawing.Point(275, 3)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(20, 20)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picClose.TabIndex = 3
        Me.picClose.TabStop = False
        '
        'picUnLock
        '
        Me.picUnLock.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picUnLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.picUnLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.picUnLock.Image = My.Resources.Resources.btnLock30
        Me.picUnLock.Location = New System.Drawing.Point(243, 89)
        Me.picUnLock.Name = "picUnLock"
        Me.picUnLock.Size = New System.Drawing.Size(30, 30)
        Me.picUnLock.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picUnLock.TabIndex = 7
        Me.picUnLock.TabStop = False
        Me.picUnLock.Visible = False
        '
        'txNoteRT
        '
        Me.txNoteRT.AcceptsTab = True
        Me.txNoteRT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txNoteRT.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.txNoteRT.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txNoteRT.ContextMenuStrip = Me.mnuCNoteBox
        Me.txNoteRT.DetectUrls = False
        Me.txNoteRT.EnableAutoDragDrop = True
        Me.txNoteRT.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNoteRT.ForeColor = System.Drawing.Color.Navy
        Me.txNoteRT.HideSelection = False
        Me.txNoteRT.Location = New System.Drawing.Point(8, 29)
        Me.txNoteRT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.txNoteRT.Name = "txNoteRT"
        Me.txNoteRT.Size = New System.Drawing.Size(285, 91)
        Me.txNoteRT.TabIndex = 0
        Me.txNoteRT.Text = ""
        '
        'mnuCNoteBox
        '
        Me.mnuCNoteBox.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCBoxUndo, Me.ToolStripSeparator4, Me.mnuCBoxCut, Me.mnuCBoxCopy, Me.mnuCBoxPaste, Me.mnuCBoxDeleteText, Me.mnuCBoxDeleteLine, Me.ToolStripSeparator5, Me.SpecialCharactersToolStripMenuItem, Me.ToolStripSeparator8, Me.mnuCBoxSelectAll, Me.mnuCBoxCopyAll, Me.mnuCBoxCutAll, Me.mnuCBoxDeleteAllText, Me.ToolStripSeparator6, Me.mnuCBoxNewNote, Me.mnuCBoxPin, Me.mnuCBoxRollUp, Me.mnuCBoxDeleteNote, Me.mnuCBoxMinimize, Me.mnuCBoxColorFont, Me.ToolStripSeparator7, Me.mnuCBoxWWrap, Me.mnuCBoxASize, Me.mnuCBoxShowTips})
        Me.mnuCNoteBox.Name = "mnuCNoteBox"
        Me.mnuCNoteBox.Size = New System.Drawing.Size(176, 474)
        '
        'mnuCBoxUndo
        '
        Me.mnuCBoxUndo.Name = "mnuCBoxUndo"
        Me.mnuCBoxUndo.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxUndo.Text = "Undo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCBoxCut
        '
        Me.mnuCBoxCut.Name = "mnuCBoxCut"
        Me.mnuCBoxCut.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxCut.Text = "Cut"
        '
        'mnuCBoxCopy
        '
        Me.mnuCBoxCopy.Name = "mnuCBoxCopy"
        Me.mnuCBoxCopy.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxCopy.Text = "Copy"
        '
        'mnuCBoxPaste
        '
        Me.mnuCBoxPaste.Name = "mnuCBoxPaste"
        Me.mnuCBoxPaste.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxPaste.Text = "Paste"
        '
        'mnuCBoxDeleteText
        '
        Me.mnuCBoxDeleteText.Name = "mnuCBoxDeleteText"
        Me.mnuCBoxDeleteText.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxDeleteText.Text = "Delete Selected"
        '
        'mnuCBoxDeleteLine
        '
        Me.mnuCBoxDeleteLine.Name = "mnuCBoxDeleteLine"
        Me.mnuCBoxDeleteLine.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxDeleteLine.Text = "Delete Current Line"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(172, 6)
        '
        'SpecialCharactersToolStripMenuItem
        '
        Me.SpecialCharactersToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuC_SC149, Me.mnuC_SC133, Me.mnuC_SC174, Me.mnuC_SC169, Me.mnuC_SC153, Me.mnuC_SC128, Me.mnuC_SC162, Me.mnuC_SC163, Me.mnuC_SC167, Me.mnuC_SC182, Me.mnuC_SC188, Me.mnuC_SC189, Me.mnuC_SC190, Me.mnuC_SC247, Me.mnuC_SC181, Me.mnuC_SC248})
        Me.SpecialCharactersToolStripMenuItem.Name = "SpecialCharactersToolStripMenuItem"
        Me.SpecialCharactersToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.SpecialCharactersToolStripMenuItem.Text = "&Special Characters"
        '
        'mnuC_SC149
        '
        Me.mnuC_SC149.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC149.Name = "mnuC_SC149"
        Me.mnuC_SC149.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC149.Text = "•       ( Ctrl + &B )"
        '
        'mnuC_SC133
        '
        Me.mnuC_SC133.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC133.Name = "mnuC_SC133"
        Me.mnuC_SC133.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC133.Text = "…      ( Ctrl + &E )"
        '
        'mnuC_SC174
        '
        Me.mnuC_SC174.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC174.Name = "mnuC_SC174"
        Me.mnuC_SC174.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC174.Text = "®     ( Ctrl + &R )"
        '
        'mnuC_SC169
        '
        Me.mnuC_SC169.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC169.Name = "mnuC_SC169"
        Me.mnuC_SC169.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC169.Text = "©"
        '
        'mnuC_SC153
        '
        Me.mnuC_SC153.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC153.Name = "mnuC_SC153"
        Me.mnuC_SC153.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC153.Text = "™      ( Ctrl + &T )"
        '
        'mnuC_SC128
        '
        Me.mnuC_SC128.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC128.Name = "mnuC_SC128"
        Me.mnuC_SC128.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC128.Text = "€       ( Ctrl + &S )"
        '
        'mnuC_SC162
        '
        Me.mnuC_SC162.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC162.Name = "mnuC_SC162"
        Me.mnuC_SC162.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC162.Text = "¢"
        '
        'mnuC_SC163
        '
        Me.mnuC_SC163.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC163.Name = "mnuC_SC163"
        Me.mnuC_SC163.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC163.Text = "£"
        '
        'mnuC_SC167
        '
        Me.mnuC_SC167.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC167.Name = "mnuC_SC167"
        Me.mnuC_SC167.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC167.Text = "§"
        '
        'mnuC_SC182
        '
        Me.mnuC_SC182.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC182.Name = "mnuC_SC182"
        Me.mnuC_SC182.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC182.Text = "¶"
        '
        'mnuC_SC188
        '
        Me.mnuC_SC188.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC188.Name = "mnuC_SC188"
        Me.mnuC_SC188.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC188.Text = "¼"
        '
        'mnuC_SC189
        '
        Me.mnuC_SC189.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC189.Name = "mnuC_SC189"
        Me.mnuC_SC189.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC189.Text = "½"
        '
        'mnuC_SC190
        '
        Me.mnuC_SC190.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC190.Name = "mnuC_SC190"
        Me.mnuC_SC190.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC190.Text = "¾"
        '
        'mnuC_SC247
        '
        Me.mnuC_SC247.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC247.Name = "mnuC_SC247"
        Me.mnuC_SC247.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC247.Text = "÷"
        '
        'mnuC_SC181
        '
        Me.mnuC_SC181.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC181.Name = "mnuC_SC181"
        Me.mnuC_SC181.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC181.Text = "µ"
        '
        'mnuC_SC248
        '
        Me.mnuC_SC248.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuC_SC248.Name = "mnuC_SC248"
        Me.mnuC_SC248.Size = New System.Drawing.Size(179, 24)
        Me.mnuC_SC248.Text = "ø"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCBoxSelectAll
        '
        Me.mnuCBoxSelectAll.Name = "mnuCBoxSelectAll"
        Me.mnuCBoxSelectAll.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxSelectAll.Text = "Select All"
        '
        'mnuCBoxCopyAll
        '
        Me.mnuCBoxCopyAll.Name = "mnuCBoxCopyAll"
        Me.mnuCBoxCopyAll.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxCopyAll.Text = "Copy All"
        '
        'mnuCBoxCutAll
        '
        Me.mnuCBoxCutAll.Name = "mnuCBoxCutAll"
        Me.mnuCBoxCutAll.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxCutAll.Text = "Cut All"
        '
        'mnuCBoxDeleteAllText
        '
        Me.mnuCBoxDeleteAllText.Name = "mnuCBoxDeleteAllText"
        Me.mnuCBoxDeleteAllText.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxDeleteAllText.Text = "Clear (Delete Text)"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCBoxNewNote
        '
        Me.mnuCBoxNewNote.Image = My.Resources.Resources.mnuPlusGreen
        Me.mnuCBoxNewNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxNewNote.Name = "mnuCBoxNewNote"
        Me.mnuCBoxNewNote.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxNewNote.Text = "New Note"
        '
        'mnuCBoxPin
        '
        Me.mnuCBoxPin.Image = My.Resources.Resources.mnuPin18
        Me.mnuCBoxPin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxPin.Name = "mnuCBoxPin"
        Me.mnuCBoxPin.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxPin.Text = "Pin On Top"
        '
        'mnuCBoxRollUp
        '
        Me.mnuCBoxRollUp.Image = My.Resources.Resources.mnuRollUp18
        Me.mnuCBoxRollUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxRollUp.Name = "mnuCBoxRollUp"
        Me.mnuCBoxRollUp.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxRollUp.Text = "Roll-Up"
        '
        'mnuCBoxDeleteNote
        '
        Me.mnuCBoxDeleteNote.Image = My.Resources.Resources.mnuDelete
        Me.mnuCBoxDeleteNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxDeleteNote.Name = "mnuCBoxDeleteNote"
        Me.mnuCBoxDeleteNote.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxDeleteNote.Text = "Delete Note"
        '
        'mnuCBoxMinimize
        '
        Me.mnuCBoxMinimize.Image = My.Resources.Resources.mnuMinimize
        Me.mnuCBoxMinimize.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxMinimize.Name = "mnuCBoxMinimize"
        Me.mnuCBoxMinimize.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxMinimize.Text = "Minimize"
        '
        'mnuCBoxColorFont
        '
        Me.mnuCBoxColorFont.Image = My.Resources.Resources.mnuColorFont
        Me.mnuCBoxColorFont.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxColorFont.Name = "mnuCBoxColorFont"
        Me.mnuCBoxColorFont.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxColorFont.Text = "Font && Color"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(172, 6)
        '
        'mnuCBoxWWrap
        '
        Me.mnuCBoxWWrap.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCBoxWWrap.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxWWrap.Name = "mnuCBoxWWrap"
        Me.mnuCBoxWWrap.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxWWrap.Text = "Word Wrap"
        '
        'mnuCBoxASize
        '
        Me.mnuCBoxASize.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCBoxASize.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxASize.Name = "mnuCBoxASize"
        Me.mnuCBoxASize.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxASize.Text = "Auto-Size"
        '
        'mnuCBoxShowTips
        '
        Me.mnuCBoxShowTips.Image = My.Resources.Resources.mnuCheckGreen
        Me.mnuCBoxShowTips.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCBoxShowTips.Name = "mnuCBoxShowTips"
        Me.mnuCBoxShowTips.Size = New System.Drawing.Size(175, 22)
        Me.mnuCBoxShowTips.Text = "Show Tips"
        '
        'picAlarm
        '
        Me.picAlarm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picAlarm.BackColor = System.Drawing.Color.Transparent
        Me.picAlarm.Cursor = System.Windows.Forms.Cursors.Default
        Me.picAlarm.Image = My.Resources.Resources.btnClock_Red30
        Me.picAlarm.Location = New System.Drawing.Point(249, 127)
        Me.picAlarm.Name = "picAlarm"
        Me.picAlarm.Size = New System.Drawing.Size(22, 22)
        Me.picAlarm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picAlarm.TabIndex = 10
        Me.picAlarm.TabStop = False
        '
        'mnuCAlarm
        '
        Me.mnuCAlarm.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCA_Snooze, Me.mnuCA_Cancel, Me.mnuCA_Reschedule, Me.mnuCA_Skip, Me.mnuCA_Mute})
        Me.mnuCAlarm.Name = "ContextMenuStrip1"
        Me.mnuCAlarm.Size = New System.Drawing.Size(154, 114)
        '
        'mnuCA_Snooze
        '
        Me.mnuCA_Snooze.Image = CType(resources.GetObject("mnuCA_Snooze.Image"), System.Drawing.Image)
        Me.mnuCA_Snooze.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCA_Snooze.Name = "mnuCA_Snooze"
        Me.mnuCA_Snooze.Size = New System.Drawing.Size(153, 22)
        Me.mnuCA_Snooze.Text = "Snooze (5 min)"
        '
        'mnuCA_Cancel
        '
        Me.mnuCA_Cancel.Image = CType(resources.GetObject("mnuCA_Cancel.Image"), System.Drawing.Image)
        Me.mnuCA_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCA_Cancel.Name = "mnuCA_Cancel"
        Me.mnuCA_Cancel.Size = New System.Drawing.Size(153, 22)
        Me.mnuCA_Cancel.Text = "Cancel"
        '
        'mnuCA_Reschedule
        '
        Me.mnuCA_Reschedule.Image = CType(resources.GetObject("mnuCA_Reschedule.Image"), System.Drawing.Image)
        Me.mnuCA_Reschedule.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCA_Reschedule.Name = "mnuCA_Reschedule"
        Me.mnuCA_Reschedule.Size = New System.Drawing.Size(153, 22)
        Me.mnuCA_Reschedule.Text = "Reschedule"
        '
        'mnuCA_Skip
        '
        Me.mnuCA_Skip.Image = My.Resources.Resources.mnuSkip
        Me.mnuCA_Skip.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCA_Skip.Name = "mnuCA_Skip"
        Me.mnuCA_Skip.Size = New System.Drawing.Size(153, 22)
        Me.mnuCA_Skip.Text = "Skip To Next"
        '
        'mnuCA_Mute
        '
        Me.mnuCA_Mute.Image = My.Resources.Resources.mnuMute
        Me.mnuCA_Mute.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.mnuCA_Mute.Name = "mnuCA_Mute"
        Me.mnuCA_Mute.Size = New System.Drawing.Size(153, 22)
        Me.mnuCA_Mute.Text = "Mute"
        '
        'tmrAlarm
        '
        Me.tmrAlarm.Interval = 500
        '
        'fNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(215, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(300, 150)
        Me.ControlBox = False
        Me.Controls.Add(Me.picAlarm)
        Me.Controls.Add(Me.picBuy)
        Me.Controls.Add(Me.picUnLock)
        Me.Controls.Add(Me.picRollUp)
        Me.Controls.Add(Me.picPin)
        Me.Controls.Add(Me.picSize)
        Me.Controls.Add(Me.lbStatus)
        Me.Controls.Add(Me.picTools)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.txNoteRT)
        Me.Controls.Add(Me.lbHead)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 150)
        Me.Name = "fNote"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.mnuContextTools.ResumeLayout(False)
        Me.mnuContextClose.ResumeLayout(False)
        CType(Me.picRollUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBuy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUnLock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuCNoteBox.ResumeLayout(False)
        CType(Me.picAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuCAlarm.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
