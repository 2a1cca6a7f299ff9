<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipScreen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tipScreen))
        Me.picTipImage = New System.Windows.Forms.PictureBox()
        Me.picNext = New System.Windows.Forms.PictureBox()
        Me.picSave = New System.Windows.Forms.PictureBox()
        Me.sbarStrip = New System.Windows.Forms.StatusStrip()
        Me.chHideTips = New System.Windows.Forms.CheckBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.lbDragBar = New System.Windows.Forms.Label()
        Me.lbTip = New System.Windows.Forms.Label()
        CType(Me.picTipImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTipImage
        '
        Me.picTipImage.BackColor = System.Drawing.Color.Transparent
        Me.picTipImage.Image = My.Resources.tipPushPin
        Me.picTipImage.Location = New System.Drawing.Point(20, 45)
        Me.picTipImage.Name = "picTipImage"
        Me.picTipImage.Size = New System.Drawing.Size(180, 167)
        Me.picTipImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picTipImage.TabIndex = 0
        Me.picTipImage.TabStop = False
        '
        'picNext
        '
        Me.picNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picNext.BackColor = System.Drawing.Color.Transparent
        Me.picNext.Image = My.Resources.btnGoNext
        Me.picNext.Location = New System.Drawing.Point(594, 225)
        Me.picNext.Name = "picNext"
        Me.picNext.Size = New System.Drawing.Size(30, 30)
        Me.picNext.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picNext.TabIndex = 137
        Me.picNext.TabStop = False
        '
        'picSave
        '
        Me.picSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picSave.BackColor = System.Drawing.Color.Transparent
        Me.picSave.Image = My.Resources.btnOK_CheckGreen30
        Me.picSave.Location = New System.Drawing.Point(558, 225)
        Me.picSave.Name = "picSave"
        Me.picSave.Size = New System.Drawing.Size(30, 30)
        Me.picSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picSave.TabIndex = 136
        Me.picSave.TabStop = False
        '
        'sbarStrip
        '
        Me.sbarStrip.BackgroundImage = My.Resources.BlackGlossy40
        Me.sbarStrip.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.sbarStrip.Location = New System.Drawing.Point(0, 278)
        Me.sbarStrip.Name = "sbarStrip"
        Me.sbarStrip.Size = New System.Drawing.Size(650, 22)
        Me.sbarStrip.TabIndex = 138
        Me.sbarStrip.Text = "StatusStrip1"
        '
        'chHideTips
        '
        Me.chHideTips.AutoSize = True
        Me.chHideTips.BackColor = System.Drawing.Color.Transparent
        Me.chHideTips.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chHideTips.ForeColor = System.Drawing.Color.Navy
        Me.chHideTips.Location = New System.Drawing.Point(22, 242)
        Me.chHideTips.Name = "chHideTips"
        Me.chHideTips.Size = New System.Drawing.Size(215, 21)
        Me.chHideTips.TabIndex = 139
        Me.chHideTips.Text = "Do Not Show This Screen Again."
        Me.chHideTips.UseVisualStyleBackColor = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = My.Resources.btnCancel_XRed30
        Me.picClose.Location = New System.Drawing.Point(620, 6)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(24, 24)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 140
        Me.picClose.TabStop = False
        '
        'lbDragBar
        '
        Me.lbDragBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbDragBar.AutoEllipsis = True
        Me.lbDragBar.BackColor = System.Drawing.Color.Transparent
        Me.lbDragBar.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbDragBar.ForeColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(243, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.lbDragBar.Location = New System.Drawing.Point(2, 2)
        Me.lbDragBar.Name = "lbDragBar"
        Me.lbDragBar.Padding = New System.Windows.Forms.Padding(35, 4, 0, 0)
        Me.lbDragBar.Size = New System.Drawing.Size(646, 30)
        Me.lbDragBar.TabIndex = 141
        Me.lbDragBar.Text = "Tip Of The Day - Sticky Notes by QualaLor Inc."
        '
        'lbTip
        '
        Me.lbTip.BackColor = System.Drawing.Color.Transparent
        Me.lbTip.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTip.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbTip.Location = New System.Drawing.Point(202, 49)
        Me.lbTip.Name = "lbTip"
        Me.lbTip.Size = New System.Drawing.Size(427, 172)
        Me.lbTip.TabIndex = 142
        Me.lbTip.Text = resources.GetString("lbTip.Text")
        '
        'tipScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(650, 300)
        Me.Controls.Add(Me.lbTip)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.lbDragBar)
        Me.Controls.Add(Me.chHideTips)
        Me.Controls.Add(Me.sbarStrip)
        Me.Controls.Add(Me.picNext)
        Me.Controls.Add(Me.picSave)
        Me.Controls.Add(Me.picTipImage)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "tipScreen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sticky Notes - Tips"
        Me.TopMost = True
        CType(Me.picTipImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picTipImage As System.Windows.Forms.PictureBox
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents picSave As System.Windows.Forms.PictureBox
    Friend WithEvents sbarStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents chHideTips As System.Windows.Forms.CheckBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents lbDragBar As System.Windows.Forms.Label
    Friend WithEvents lbTip As System.Windows.Forms.Label
End Class
