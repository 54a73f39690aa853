<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnLicense = New CustomImageButton.CustomImageButton()
        Me.btnHelp = New CustomImageButton.CustomImageButton()
        Me.btnLabel = New CustomImageButton.CustomImageButton()
        Me.btnSetPaper = New CustomImageButton.CustomImageButton()
        Me.btnMember = New CustomImageButton.CustomImageButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pnlTitleBar = New System.Windows.Forms.Panel()
        Me.pctEditionProf = New System.Windows.Forms.PictureBox()
        Me.pctEditionBasic = New System.Windows.Forms.PictureBox()
        Me.pctLogoTitle = New System.Windows.Forms.PictureBox()
        Me.btnState = New CustomImageButton.CustomImageButton()
        Me.btnClose = New CustomImageButton.CustomImageButton()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Panel3.SuspendLayout()
        Me.pnlTitleBar.SuspendLayout()
        CType(Me.pctEditionProf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctEditionBasic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctLogoTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.Panel3.BackgroundImage = My.Resources.Resources.Back_ground
        Me.Panel3.Controls.Add(Me.btnLicense)
        Me.Panel3.Controls.Add(Me.btnHelp)
        Me.Panel3.Controls.Add(Me.btnLabel)
        Me.Panel3.Controls.Add(Me.btnSetPaper)
        Me.Panel3.Controls.Add(Me.btnMember)
        Me.Panel3.Controls.Add(Me.Panel6)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(110, 859)
        Me.Panel3.TabIndex = 5
        '
        'btnLicense
        '
        Me.btnLicense.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLicense.DisabledImage = My.Resources.Resources.btnSettings_a
        Me.btnLicense.HoverImage = My.Resources.Resources.btnSettings_h
        Me.btnLicense.Location = New System.Drawing.Point(0, 450)
        Me.btnLicense.Name = "btnLicense"
        Me.btnLicense.NormalImage = My.Resources.Resources.btnSettings_n_line
        Me.btnLicense.PressedImage = My.Resources.Resources.btnSettings_d
        Me.btnLicense.ShowFocusRect = False
        Me.btnLicense.Size = New System.Drawing.Size(110, 100)
        Me.btnLicense.TabIndex = 32
        Me.btnLicense.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnHelp
        '
        Me.btnHelp.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnHelp.DisabledImage = My.Resources.Resources.btnHelp_a
        Me.btnHelp.HoverImage = My.Resources.Resources.btnHelp_h
        Me.btnHelp.Location = New System.Drawing.Point(0, 350)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.NormalImage = My.Resources.Resources.btnHelp_n_line
        Me.btnHelp.PressedImage = My.Resources.Resources.btnHelp_d
        Me.btnHelp.ShowFocusRect = False
        Me.btnHelp.Size = New System.Drawing.Size(110, 100)
        Me.btnHelp.TabIndex = 31
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLabel
        '
        Me.btnLabel.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLabel.DisabledImage = My.Resources.Resources.btnLabel_a
        Me.btnLabel.HoverImage = My.Resources.Resources.btnLabel_h
        Me.btnLabel.Location = New System.Drawing.Point(0, 250)
        Me.btnLabel.Name = "btnLabel"
        Me.btnLabel.NormalImage = My.Resources.Resources.btnLabel_n_line
        Me.btnLabel.PressedImage = My.Resources.Resources.btnLabel_d
        Me.btnLabel.ShowFocusRect = False
        Me.btnLabel.Size = New System.Drawing.Size(110, 100)
        Me.btnLabel.TabIndex = 28
        Me.btnLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetPaper
        '
        Me.btnSetPaper.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSetPaper.DisabledImage = My.Resources.Resources.btnPaper_a
        Me.btnSetPaper.HoverImage = My.Resources.Resources.btnPaper_h
        Me.btnSetPaper.Location = New System.Drawing.Point(0, 150)
        Me.btnSetPaper.Name = "btnSetPaper"
        Me.btnSetPaper.NormalImage = My.Resources.Resources.btnPaper_n_line
        Me.btnSetPaper.PressedImage = Nothing
        Me.btnSetPaper.ShowFocusRect = False
        Me.btnSetPaper.Size = New System.Drawing.Size(110, 100)
        Me.btnSetPaper.TabIndex = 26
        Me.btnSetPaper.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMember
        '
        Me.btnMember.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMember.DisabledImage = My.Resources.Resources.btnMaster_a
        Me.btnMember.HoverImage = My.Resources.Resources.btnMaster_h
        Me.btnMember.Location = New System.Drawing.Point(0, 50)
        Me.btnMember.Name = "btnMember"
        Me.btnMember.NormalImage = My.Resources.Resources.btnMaster_n_line
        Me.btnMember.PressedImage = My.Resources.Resources.btnMaster_d
        Me.btnMember.ShowFocusRect = False
        Me.btnMember.Size = New System.Drawing.Size(110, 100)
        Me.btnMember.TabIndex = 24
        Me.btnMember.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackgroundImage = My.Resources.Resources.line
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.Location = New System.Drawing.Point(4, 155)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(110, 1)
        Me.Panel6.TabIndex = 11
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.line
        Me.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel2.Location = New System.Drawing.Point(7, 175)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(110, 1)
        Me.Panel2.TabIndex = 23
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Image = My.Resources.Resources.line
        Me.Label2.Location = New System.Drawing.Point(1, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 12)
        Me.Label2.TabIndex = 22
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Location = New System.Drawing.Point(130, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1033, 10)
        Me.Panel1.TabIndex = 7
        '
        'pnlTitleBar
        '
        Me.pnlTitleBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(129, Byte), Integer))
        Me.pnlTitleBar.Controls.Add(Me.lblVersion)
        Me.pnlTitleBar.Controls.Add(Me.pctEditionProf)
        Me.pnlTitleBar.Controls.Add(Me.pctEditionBasic)
        Me.pnlTitleBar.Controls.Add(Me.pctLogoTitle)
        Me.pnlTitleBar.Controls.Add(Me.btnState)
        Me.pnlTitleBar.Controls.Add(Me.btnClose)
        Me.pnlTitleBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlTitleBar.Name = "pnlTitleBar"
        Me.pnlTitleBar.Size = New System.Drawing.Size(1164, 26)
        Me.pnlTitleBar.TabIndex = 8
        '
        'pctEditionProf
        '
        Me.pctEditionProf.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctEditionProf.Image = My.Resources.Resources.tittle_professional
        Me.pctEditionProf.Location = New System.Drawing.Point(200, 0)
        Me.pctEditionProf.Name = "pctEditionProf"
        Me.pctEditionProf.Size = New System.Drawing.Size(203, 26)
        Me.pctEditionProf.TabIndex = 14
        Me.pctEditionProf.TabStop = False
        '
        'pctEditionBasic
        '
        Me.pctEditionBasic.Image = My.Resources.Resources.tittle_basic
        Me.pctEditionBasic.Location = New System.Drawing.Point(200, 0)
        Me.pctEditionBasic.Name = "pctEditionBasic"
        Me.pctEditionBasic.Size = New System.Drawing.Size(75, 26)
        Me.pctEditionBasic.TabIndex = 15
        Me.pctEditionBasic.TabStop = False
        '
        'pctLogoTitle
        '
        Me.pctLogoTitle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pctLogoTitle.Image = My.Resources.Resources.hedder01
        Me.pctLogoTitle.Location = New System.Drawing.Point(8, 0)
        Me.pctLogoTitle.Name = "pctLogoTitle"
        Me.pctLogoTitle.Size = New System.Drawing.Size(203, 26)
        Me.pctLogoTitle.TabIndex = 13
        Me.pctLogoTitle.TabStop = False
        '
        'btnState
        '
        Me.btnState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnState.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnState.DisabledImage = Nothing
        Me.btnState.HoverImage = My.Resources.Resources.btnState_h
        Me.btnState.Location = New System.Drawing.Point(1076, -2)
        Me.btnState.Name = "btnState"
        Me.btnState.NormalImage = My.Resources.Resources.btnState_n
        Me.btnState.PressedImage = Nothing
        Me.btnState.ShowFocusRect = False
        Me.btnState.Size = New System.Drawing.Size(25, 25)
        Me.btnState.TabIndex = 12
        Me.btnState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.DisabledImage = Nothing
        Me.btnClose.HoverImage = My.Resources.Resources.btnClose_h
        Me.btnClose.Location = New System.Drawing.Point(1118, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.NormalImage = My.Resources.Resources.btnClose_n
        Me.btnClose.PressedImage = Nothing
        Me.btnClose.ShowFocusRect = False
        Me.btnClose.Size = New System.Drawing.Size(25, 25)
        Me.btnClose.TabIndex = 11
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(67, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Location = New System.Drawing.Point(0, 856)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1164, 27)
        Me.Panel5.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Image = My.Resources.Resources.logo
        Me.Label1.Location = New System.Drawing.Point(15, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 20)
        Me.Label1.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVersion.Location = New System.Drawing.Point(326, 3)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(55, 24)
        Me.lblVersion.TabIndex = 16
        Me.lblVersion.Text = "3.0.0"
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1164, 882)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.pnlTitleBar)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(1164, 882)
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "  "
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlTitleBar.ResumeLayout(False)
        Me.pnlTitleBar.PerformLayout()
        CType(Me.pctEditionProf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctEditionBasic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctLogoTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlTitleBar As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnHelp As CustomImageButton.CustomImageButton
    Friend WithEvents btnLabel As CustomImageButton.CustomImageButton
    Friend WithEvents btnSetPaper As CustomImageButton.CustomImageButton
    Friend WithEvents btnMember As CustomImageButton.CustomImageButton
    Friend WithEvents btnLicense As CustomImageButton.CustomImageButton
    Friend WithEvents btnClose As CustomImageButton.CustomImageButton
    Friend WithEvents btnState As CustomImageButton.CustomImageButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pctLogoTitle As System.Windows.Forms.PictureBox
    Friend WithEvents pctEditionProf As System.Windows.Forms.PictureBox
    Friend WithEvents pctEditionBasic As System.Windows.Forms.PictureBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
End Class
