Imports CustomDateTimePicker
Imports ComTextBox
Imports CustomComboBox
Imports CustomListView
Imports CustomImageButton
Partial Class frmSetupPaper
    Inherits LabelPrintType12WithMember.frmChild

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.hscrBase = New System.Windows.Forms.HScrollBar()
        Me.vscrBase = New System.Windows.Forms.VScrollBar()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtHorizontalSpace = New ComTextBox.CustomTextBox()
        Me.txtVerticalSpace = New ComTextBox.CustomTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.trbHorizontalSpace = New System.Windows.Forms.TrackBar()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.trbVerticalSpace = New System.Windows.Forms.TrackBar()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.btnApplyLabelSetting = New CustomImageButton.CustomImageButton()
        Me.cmbSpecList = New CustomComboBox.CustomComboBox()
        Me.btnChangeLabelSetting = New CustomImageButton.CustomImageButton()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.btnDelete = New CustomImageButton.CustomImageButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.pctPreview = New System.Windows.Forms.PictureBox()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblCurrentPaper = New System.Windows.Forms.Label()
        Me.chkNew = New System.Windows.Forms.CheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtBottomMargin = New ComTextBox.CustomTextBox()
        Me.txtRightMargin = New ComTextBox.CustomTextBox()
        Me.txtBottomMargin0 = New ComTextBox.CustomTextBox()
        Me.txtRightMargin0 = New ComTextBox.CustomTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTopMargin = New ComTextBox.CustomTextBox()
        Me.trbBottomMargin = New System.Windows.Forms.TrackBar()
        Me.trbTopMargin = New System.Windows.Forms.TrackBar()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtLeftMargin = New ComTextBox.CustomTextBox()
        Me.trbRightMargin = New System.Windows.Forms.TrackBar()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.trbLeftMargin = New System.Windows.Forms.TrackBar()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbVerticalCount = New CustomComboBox.CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbHorizontalCount = New CustomComboBox.CustomComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtLabelWidth = New ComTextBox.CustomTextBox()
        Me.txtLabelHeight = New ComTextBox.CustomTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.trbLabelWidth = New System.Windows.Forms.TrackBar()
        Me.trbLabelHeight = New System.Windows.Forms.TrackBar()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtSpecName = New ComTextBox.CustomTextBox()
        Me.pnlBaseBack = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.pnlBase.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.trbHorizontalSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbVerticalSpace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.trbBottomMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbTopMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbRightMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbLeftMargin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.trbLabelWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbLabelHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'hscrBase
        '
        Me.hscrBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hscrBase.LargeChange = 27
        Me.hscrBase.Location = New System.Drawing.Point(149, 808)
        Me.hscrBase.Maximum = 26
        Me.hscrBase.Name = "hscrBase"
        Me.hscrBase.Size = New System.Drawing.Size(981, 19)
        Me.hscrBase.TabIndex = 219
        '
        'vscrBase
        '
        Me.vscrBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vscrBase.LargeChange = 27
        Me.vscrBase.Location = New System.Drawing.Point(1130, 47)
        Me.vscrBase.Maximum = 26
        Me.vscrBase.Name = "vscrBase"
        Me.vscrBase.Size = New System.Drawing.Size(19, 761)
        Me.vscrBase.TabIndex = 218
        '
        'pnlBase
        '
        Me.pnlBase.AutoScroll = True
        Me.pnlBase.Controls.Add(Me.Label32)
        Me.pnlBase.Controls.Add(Me.Label31)
        Me.pnlBase.Controls.Add(Me.Label30)
        Me.pnlBase.Controls.Add(Me.Panel4)
        Me.pnlBase.Controls.Add(Me.Label29)
        Me.pnlBase.Controls.Add(Me.Panel14)
        Me.pnlBase.Controls.Add(Me.Panel13)
        Me.pnlBase.Controls.Add(Me.Panel12)
        Me.pnlBase.Controls.Add(Me.Panel8)
        Me.pnlBase.Controls.Add(Me.Panel5)
        Me.pnlBase.Controls.Add(Me.Panel11)
        Me.pnlBase.Controls.Add(Me.btnApplyLabelSetting)
        Me.pnlBase.Controls.Add(Me.cmbSpecList)
        Me.pnlBase.Controls.Add(Me.btnChangeLabelSetting)
        Me.pnlBase.Controls.Add(Me.Label28)
        Me.pnlBase.Controls.Add(Me.btnDelete)
        Me.pnlBase.Controls.Add(Me.Label14)
        Me.pnlBase.Controls.Add(Me.Label27)
        Me.pnlBase.Controls.Add(Me.Panel7)
        Me.pnlBase.Controls.Add(Me.pctPreview)
        Me.pnlBase.Controls.Add(Me.Panel6)
        Me.pnlBase.Controls.Add(Me.Label8)
        Me.pnlBase.Controls.Add(Me.lblCurrentPaper)
        Me.pnlBase.Controls.Add(Me.chkNew)
        Me.pnlBase.Controls.Add(Me.Label12)
        Me.pnlBase.Controls.Add(Me.Label13)
        Me.pnlBase.Controls.Add(Me.Panel3)
        Me.pnlBase.Controls.Add(Me.Panel1)
        Me.pnlBase.Controls.Add(Me.Panel2)
        Me.pnlBase.Controls.Add(Me.txtSpecName)
        Me.pnlBase.Location = New System.Drawing.Point(149, 47)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(981, 761)
        Me.pnlBase.TabIndex = 139
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Brown
        Me.Label32.Location = New System.Drawing.Point(25, 102)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(364, 14)
        Me.Label32.TabIndex = 145
        Me.Label32.Text = "　 印刷がずれる場合は、お手もとの用紙を、実際に定規等で測ってご使用ください。"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Brown
        Me.Label31.Location = New System.Drawing.Point(21, 87)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(363, 14)
        Me.Label31.TabIndex = 145
        Me.Label31.Text = "※ メーカーの公表している設定サイズが、実際と異なっている場合が 多く あります。"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(21, 67)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(446, 14)
        Me.Label30.TabIndex = 144
        Me.Label30.Text = "※ メーカー型版が リストに無いときは、カスタム設定でお手持ちの用紙の表記サイズを設定して下さい。"
        '
        'Panel4
        '
        Me.Panel4.BackgroundImage = My.Resources.Resources.panel06
        Me.Panel4.Controls.Add(Me.txtHorizontalSpace)
        Me.Panel4.Controls.Add(Me.txtVerticalSpace)
        Me.Panel4.Controls.Add(Me.Label26)
        Me.Panel4.Controls.Add(Me.Label7)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.trbHorizontalSpace)
        Me.Panel4.Controls.Add(Me.Label22)
        Me.Panel4.Controls.Add(Me.trbVerticalSpace)
        Me.Panel4.Controls.Add(Me.Label21)
        Me.Panel4.Location = New System.Drawing.Point(584, 597)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(210, 140)
        Me.Panel4.TabIndex = 55
        '
        'txtHorizontalSpace
        '
        Me.txtHorizontalSpace.AllowBlank = False
        Me.txtHorizontalSpace.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtHorizontalSpace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHorizontalSpace.ColorChange = True
        Me.txtHorizontalSpace.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtHorizontalSpace.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHorizontalSpace.Location = New System.Drawing.Point(133, 42)
        Me.txtHorizontalSpace.MaxLength = 5
        Me.txtHorizontalSpace.Name = "txtHorizontalSpace"
        Me.txtHorizontalSpace.NumberOnly = True
        Me.txtHorizontalSpace.Size = New System.Drawing.Size(43, 23)
        Me.txtHorizontalSpace.TabIndex = 2
        Me.txtHorizontalSpace.Tag2 = Nothing
        Me.txtHorizontalSpace.Text = "0"
        Me.txtHorizontalSpace.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVerticalSpace
        '
        Me.txtVerticalSpace.AllowBlank = False
        Me.txtVerticalSpace.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtVerticalSpace.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerticalSpace.ColorChange = True
        Me.txtVerticalSpace.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVerticalSpace.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerticalSpace.Location = New System.Drawing.Point(133, 90)
        Me.txtVerticalSpace.MaxLength = 5
        Me.txtVerticalSpace.Name = "txtVerticalSpace"
        Me.txtVerticalSpace.NumberOnly = True
        Me.txtVerticalSpace.Size = New System.Drawing.Size(43, 23)
        Me.txtVerticalSpace.TabIndex = 6
        Me.txtVerticalSpace.Tag2 = Nothing
        Me.txtVerticalSpace.Text = "0"
        Me.txtVerticalSpace.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(9, 5)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, 12)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "ラベル間隔"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(21, 90)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 23)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "よこ"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(21, 42)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 23)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "たて"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'trbHorizontalSpace
        '
        Me.trbHorizontalSpace.BackColor = System.Drawing.Color.White
        Me.trbHorizontalSpace.LargeChange = 10
        Me.trbHorizontalSpace.Location = New System.Drawing.Point(69, 42)
        Me.trbHorizontalSpace.Maximum = 2100
        Me.trbHorizontalSpace.Name = "trbHorizontalSpace"
        Me.trbHorizontalSpace.Size = New System.Drawing.Size(67, 45)
        Me.trbHorizontalSpace.TabIndex = 1
        Me.trbHorizontalSpace.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(175, 98)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(31, 15)
        Me.Label22.TabIndex = 7
        Me.Label22.Text = "mm"
        '
        'trbVerticalSpace
        '
        Me.trbVerticalSpace.BackColor = System.Drawing.Color.White
        Me.trbVerticalSpace.LargeChange = 10
        Me.trbVerticalSpace.Location = New System.Drawing.Point(69, 91)
        Me.trbVerticalSpace.Maximum = 2100
        Me.trbVerticalSpace.Name = "trbVerticalSpace"
        Me.trbVerticalSpace.Size = New System.Drawing.Size(67, 45)
        Me.trbVerticalSpace.TabIndex = 5
        Me.trbVerticalSpace.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(175, 49)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(31, 15)
        Me.Label21.TabIndex = 3
        Me.Label21.Text = "mm"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.Location = New System.Drawing.Point(669, 739)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(124, 15)
        Me.Label29.TabIndex = 143
        Me.Label29.Text = "※誤差は省略しています"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel14
        '
        Me.Panel14.BackgroundImage = My.Resources.Resources.A4Line_h
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel14.Location = New System.Drawing.Point(421, 714)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(23, 1)
        Me.Panel14.TabIndex = 142
        '
        'Panel13
        '
        Me.Panel13.BackgroundImage = My.Resources.Resources.A4Line_h
        Me.Panel13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel13.Location = New System.Drawing.Point(421, 164)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(23, 1)
        Me.Panel13.TabIndex = 141
        '
        'Panel12
        '
        Me.Panel12.BackgroundImage = My.Resources.Resources.A4Line_v
        Me.Panel12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel12.Location = New System.Drawing.Point(414, 721)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(1, 22)
        Me.Panel12.TabIndex = 140
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Transparent
        Me.Panel8.BackgroundImage = My.Resources.Resources.arrow_right
        Me.Panel8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel8.Location = New System.Drawing.Point(240, 728)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(173, 14)
        Me.Panel8.TabIndex = 65
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.BackgroundImage = My.Resources.Resources.arrow_left
        Me.Panel5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel5.Location = New System.Drawing.Point(27, 728)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(173, 14)
        Me.Panel5.TabIndex = 64
        '
        'Panel11
        '
        Me.Panel11.BackgroundImage = My.Resources.Resources.A4Line_v
        Me.Panel11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel11.Location = New System.Drawing.Point(25, 721)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(1, 22)
        Me.Panel11.TabIndex = 139
        '
        'btnApplyLabelSetting
        '
        Me.btnApplyLabelSetting.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnApplyLabelSetting.DisabledImage = My.Resources.Resources.btnApply_i
        Me.btnApplyLabelSetting.HoverImage = My.Resources.Resources.btnApply_h
        Me.btnApplyLabelSetting.Location = New System.Drawing.Point(375, 27)
        Me.btnApplyLabelSetting.Name = "btnApplyLabelSetting"
        Me.btnApplyLabelSetting.NormalImage = My.Resources.Resources.btnApply_n
        Me.btnApplyLabelSetting.PressedImage = My.Resources.Resources.btnApply_d
        Me.btnApplyLabelSetting.ShowFocusRect = False
        Me.btnApplyLabelSetting.Size = New System.Drawing.Size(68, 27)
        Me.btnApplyLabelSetting.TabIndex = 138
        Me.btnApplyLabelSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSpecList
        '
        Me.cmbSpecList.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbSpecList.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbSpecList.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSpecList.ColorChange = True
        Me.cmbSpecList.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSpecList.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbSpecList.FormattingEnabled = True
        Me.cmbSpecList.Items.AddRange(New Object() {"【コクヨ】KPC-HE1081-20（２×４面）"})
        Me.cmbSpecList.Location = New System.Drawing.Point(88, 28)
        Me.cmbSpecList.Name = "cmbSpecList"
        Me.cmbSpecList.Size = New System.Drawing.Size(283, 25)
        Me.cmbSpecList.TabIndex = 1
        Me.cmbSpecList.Text = "【コクヨ】KPC-HE1081-20（２×４面）"
        '
        'btnChangeLabelSetting
        '
        Me.btnChangeLabelSetting.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnChangeLabelSetting.DisabledImage = My.Resources.Resources.btnFinish_i
        Me.btnChangeLabelSetting.HoverImage = My.Resources.Resources.btnFinish_h
        Me.btnChangeLabelSetting.Location = New System.Drawing.Point(824, 32)
        Me.btnChangeLabelSetting.Name = "btnChangeLabelSetting"
        Me.btnChangeLabelSetting.NormalImage = My.Resources.Resources.btnFinish_n
        Me.btnChangeLabelSetting.PressedImage = My.Resources.Resources.btnFinish_d
        Me.btnChangeLabelSetting.ShowFocusRect = False
        Me.btnChangeLabelSetting.Size = New System.Drawing.Size(68, 27)
        Me.btnChangeLabelSetting.TabIndex = 137
        Me.btnChangeLabelSetting.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(416, 723)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 17)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = " (mm)"
        '
        'btnDelete
        '
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDelete.DisabledImage = My.Resources.Resources.btnDelete_i
        Me.btnDelete.HoverImage = My.Resources.Resources.btnDelete_h
        Me.btnDelete.Location = New System.Drawing.Point(892, 32)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.NormalImage = My.Resources.Resources.btnDelete_n
        Me.btnDelete.PressedImage = My.Resources.Resources.btnDelete_d
        Me.btnDelete.ShowFocusRect = False
        Me.btnDelete.Size = New System.Drawing.Size(68, 27)
        Me.btnDelete.TabIndex = 136
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(580, 83)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(99, 17)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "型名・カスタム名:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(23, 31)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(66, 17)
        Me.Label27.TabIndex = 56
        Me.Label27.Text = "用紙設定:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.BackgroundImage = My.Resources.Resources.arrow_bottom
        Me.Panel7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel7.Location = New System.Drawing.Point(428, 449)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(16, 265)
        Me.Panel7.TabIndex = 66
        '
        'pctPreview
        '
        Me.pctPreview.BackColor = System.Drawing.Color.White
        Me.pctPreview.Location = New System.Drawing.Point(25, 163)
        Me.pctPreview.Name = "pctPreview"
        Me.pctPreview.Size = New System.Drawing.Size(390, 552)
        Me.pctPreview.TabIndex = 49
        Me.pctPreview.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.BackgroundImage = My.Resources.Resources.arrow_top
        Me.Panel6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel6.Location = New System.Drawing.Point(428, 165)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(14, 260)
        Me.Panel6.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(317, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 17)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "[ A4サイズ用紙]"
        '
        'lblCurrentPaper
        '
        Me.lblCurrentPaper.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentPaper.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCurrentPaper.Location = New System.Drawing.Point(23, 127)
        Me.lblCurrentPaper.Name = "lblCurrentPaper"
        Me.lblCurrentPaper.Size = New System.Drawing.Size(390, 15)
        Me.lblCurrentPaper.TabIndex = 11
        Me.lblCurrentPaper.Text = "現在の印刷用紙："
        Me.lblCurrentPaper.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkNew
        '
        Me.chkNew.AutoSize = True
        Me.chkNew.BackColor = System.Drawing.Color.Transparent
        Me.chkNew.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkNew.Location = New System.Drawing.Point(583, 38)
        Me.chkNew.Name = "chkNew"
        Me.chkNew.Size = New System.Drawing.Size(209, 21)
        Me.chkNew.TabIndex = 57
        Me.chkNew.Text = " 新しい設定を作る　(カスタム設定)"
        Me.chkNew.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(205, 725)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 17)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "210"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(420, 427)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(32, 17)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "297"
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.panel04
        Me.Panel3.Controls.Add(Me.txtBottomMargin)
        Me.Panel3.Controls.Add(Me.txtRightMargin)
        Me.Panel3.Controls.Add(Me.txtBottomMargin0)
        Me.Panel3.Controls.Add(Me.txtRightMargin0)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtTopMargin)
        Me.Panel3.Controls.Add(Me.trbBottomMargin)
        Me.Panel3.Controls.Add(Me.trbTopMargin)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Controls.Add(Me.txtLeftMargin)
        Me.Panel3.Controls.Add(Me.trbRightMargin)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.trbLeftMargin)
        Me.Panel3.Location = New System.Drawing.Point(584, 420)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(210, 168)
        Me.Panel3.TabIndex = 54
        '
        'txtBottomMargin
        '
        Me.txtBottomMargin.AllowBlank = False
        Me.txtBottomMargin.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtBottomMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBottomMargin.ColorChange = True
        Me.txtBottomMargin.Enabled = False
        Me.txtBottomMargin.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBottomMargin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBottomMargin.Location = New System.Drawing.Point(133, 118)
        Me.txtBottomMargin.MaxLength = 4
        Me.txtBottomMargin.Name = "txtBottomMargin"
        Me.txtBottomMargin.NumberOnly = True
        Me.txtBottomMargin.ReadOnly = True
        Me.txtBottomMargin.Size = New System.Drawing.Size(43, 23)
        Me.txtBottomMargin.TabIndex = 14
        Me.txtBottomMargin.Tag2 = Nothing
        Me.txtBottomMargin.Text = "21.2"
        Me.txtBottomMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRightMargin
        '
        Me.txtRightMargin.AllowBlank = False
        Me.txtRightMargin.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtRightMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRightMargin.ColorChange = True
        Me.txtRightMargin.Enabled = False
        Me.txtRightMargin.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRightMargin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightMargin.Location = New System.Drawing.Point(133, 64)
        Me.txtRightMargin.MaxLength = 4
        Me.txtRightMargin.Name = "txtRightMargin"
        Me.txtRightMargin.NumberOnly = True
        Me.txtRightMargin.ReadOnly = True
        Me.txtRightMargin.Size = New System.Drawing.Size(43, 23)
        Me.txtRightMargin.TabIndex = 10
        Me.txtRightMargin.Tag2 = Nothing
        Me.txtRightMargin.Text = "21.2"
        Me.txtRightMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBottomMargin0
        '
        Me.txtBottomMargin0.AllowBlank = False
        Me.txtBottomMargin0.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtBottomMargin0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBottomMargin0.ColorChange = True
        Me.txtBottomMargin0.Enabled = False
        Me.txtBottomMargin0.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBottomMargin0.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBottomMargin0.Location = New System.Drawing.Point(133, 118)
        Me.txtBottomMargin0.MaxLength = 4
        Me.txtBottomMargin0.Name = "txtBottomMargin0"
        Me.txtBottomMargin0.NumberOnly = True
        Me.txtBottomMargin0.ReadOnly = True
        Me.txtBottomMargin0.Size = New System.Drawing.Size(43, 23)
        Me.txtBottomMargin0.TabIndex = 60
        Me.txtBottomMargin0.Tag2 = Nothing
        Me.txtBottomMargin0.Text = "0"
        Me.txtBottomMargin0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRightMargin0
        '
        Me.txtRightMargin0.AllowBlank = False
        Me.txtRightMargin0.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtRightMargin0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRightMargin0.ColorChange = True
        Me.txtRightMargin0.Enabled = False
        Me.txtRightMargin0.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRightMargin0.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRightMargin0.Location = New System.Drawing.Point(133, 64)
        Me.txtRightMargin0.MaxLength = 4
        Me.txtRightMargin0.Name = "txtRightMargin0"
        Me.txtRightMargin0.NumberOnly = True
        Me.txtRightMargin0.ReadOnly = True
        Me.txtRightMargin0.Size = New System.Drawing.Size(43, 23)
        Me.txtRightMargin0.TabIndex = 59
        Me.txtRightMargin0.Tag2 = Nothing
        Me.txtRightMargin0.Text = "0"
        Me.txtRightMargin0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 118)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 23)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "下"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 91)
        Me.Label4.Margin = New System.Windows.Forms.Padding(0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "上"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTopMargin
        '
        Me.txtTopMargin.AllowBlank = False
        Me.txtTopMargin.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtTopMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTopMargin.ColorChange = True
        Me.txtTopMargin.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTopMargin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTopMargin.Location = New System.Drawing.Point(133, 91)
        Me.txtTopMargin.MaxLength = 4
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.NumberOnly = True
        Me.txtTopMargin.Size = New System.Drawing.Size(43, 23)
        Me.txtTopMargin.TabIndex = 6
        Me.txtTopMargin.Tag2 = Nothing
        Me.txtTopMargin.Text = "18.6"
        Me.txtTopMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'trbBottomMargin
        '
        Me.trbBottomMargin.BackColor = System.Drawing.Color.White
        Me.trbBottomMargin.Enabled = False
        Me.trbBottomMargin.LargeChange = 10
        Me.trbBottomMargin.Location = New System.Drawing.Point(69, 119)
        Me.trbBottomMargin.Maximum = 2100
        Me.trbBottomMargin.Name = "trbBottomMargin"
        Me.trbBottomMargin.Size = New System.Drawing.Size(67, 45)
        Me.trbBottomMargin.TabIndex = 13
        Me.trbBottomMargin.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbBottomMargin.Visible = False
        '
        'trbTopMargin
        '
        Me.trbTopMargin.BackColor = System.Drawing.Color.White
        Me.trbTopMargin.LargeChange = 10
        Me.trbTopMargin.Location = New System.Drawing.Point(69, 92)
        Me.trbTopMargin.Maximum = 2100
        Me.trbTopMargin.Name = "trbTopMargin"
        Me.trbTopMargin.Size = New System.Drawing.Size(67, 45)
        Me.trbTopMargin.TabIndex = 5
        Me.trbTopMargin.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(21, 64)
        Me.Label5.Margin = New System.Windows.Forms.Padding(0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 23)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "右"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(9, 4)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 12)
        Me.Label25.TabIndex = 58
        Me.Label25.Text = "ページ余白"
        '
        'txtLeftMargin
        '
        Me.txtLeftMargin.AllowBlank = False
        Me.txtLeftMargin.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtLeftMargin.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLeftMargin.ColorChange = True
        Me.txtLeftMargin.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLeftMargin.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeftMargin.Location = New System.Drawing.Point(133, 37)
        Me.txtLeftMargin.MaxLength = 4
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.NumberOnly = True
        Me.txtLeftMargin.Size = New System.Drawing.Size(43, 23)
        Me.txtLeftMargin.TabIndex = 2
        Me.txtLeftMargin.Tag2 = Nothing
        Me.txtLeftMargin.Text = "18.6"
        Me.txtLeftMargin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'trbRightMargin
        '
        Me.trbRightMargin.BackColor = System.Drawing.Color.White
        Me.trbRightMargin.Enabled = False
        Me.trbRightMargin.LargeChange = 10
        Me.trbRightMargin.Location = New System.Drawing.Point(69, 65)
        Me.trbRightMargin.Maximum = 2100
        Me.trbRightMargin.Name = "trbRightMargin"
        Me.trbRightMargin.Size = New System.Drawing.Size(67, 45)
        Me.trbRightMargin.TabIndex = 9
        Me.trbRightMargin.TickStyle = System.Windows.Forms.TickStyle.None
        Me.trbRightMargin.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(175, 125)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(31, 15)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "mm"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(21, 37)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 23)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "左"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(175, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 15)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "mm"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(175, 97)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 15)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "mm"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.Location = New System.Drawing.Point(175, 43)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(31, 15)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "mm"
        '
        'trbLeftMargin
        '
        Me.trbLeftMargin.BackColor = System.Drawing.Color.White
        Me.trbLeftMargin.LargeChange = 10
        Me.trbLeftMargin.Location = New System.Drawing.Point(69, 38)
        Me.trbLeftMargin.Maximum = 2100
        Me.trbLeftMargin.Name = "trbLeftMargin"
        Me.trbLeftMargin.Size = New System.Drawing.Size(67, 45)
        Me.trbLeftMargin.TabIndex = 1
        Me.trbLeftMargin.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.panel02
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.cmbVerticalCount)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label23)
        Me.Panel1.Controls.Add(Me.cmbHorizontalCount)
        Me.Panel1.Location = New System.Drawing.Point(584, 140)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(210, 125)
        Me.Panel1.TabIndex = 52
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(24, 33)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "列"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbVerticalCount
        '
        Me.cmbVerticalCount.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbVerticalCount.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbVerticalCount.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbVerticalCount.ColorChange = True
        Me.cmbVerticalCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerticalCount.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbVerticalCount.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbVerticalCount.FormattingEnabled = True
        Me.cmbVerticalCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29"})
        Me.cmbVerticalCount.Location = New System.Drawing.Point(73, 77)
        Me.cmbVerticalCount.Name = "cmbVerticalCount"
        Me.cmbVerticalCount.Size = New System.Drawing.Size(72, 23)
        Me.cmbVerticalCount.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(24, 77)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "行"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.ForeColor = System.Drawing.Color.DimGray
        Me.Label23.Location = New System.Drawing.Point(9, 5)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 12)
        Me.Label23.TabIndex = 56
        Me.Label23.Text = "面 数"
        '
        'cmbHorizontalCount
        '
        Me.cmbHorizontalCount.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbHorizontalCount.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbHorizontalCount.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbHorizontalCount.ColorChange = True
        Me.cmbHorizontalCount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHorizontalCount.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbHorizontalCount.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbHorizontalCount.FormattingEnabled = True
        Me.cmbHorizontalCount.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cmbHorizontalCount.Location = New System.Drawing.Point(73, 33)
        Me.cmbHorizontalCount.Name = "cmbHorizontalCount"
        Me.cmbHorizontalCount.Size = New System.Drawing.Size(72, 23)
        Me.cmbHorizontalCount.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.BackgroundImage = My.Resources.Resources.panel03
        Me.Panel2.Controls.Add(Me.txtLabelWidth)
        Me.Panel2.Controls.Add(Me.txtLabelHeight)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.trbLabelWidth)
        Me.Panel2.Controls.Add(Me.trbLabelHeight)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Location = New System.Drawing.Point(584, 272)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(210, 140)
        Me.Panel2.TabIndex = 53
        '
        'txtLabelWidth
        '
        Me.txtLabelWidth.AllowBlank = False
        Me.txtLabelWidth.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtLabelWidth.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLabelWidth.ColorChange = True
        Me.txtLabelWidth.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLabelWidth.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabelWidth.Location = New System.Drawing.Point(133, 42)
        Me.txtLabelWidth.MaxLength = 6
        Me.txtLabelWidth.Name = "txtLabelWidth"
        Me.txtLabelWidth.NumberOnly = True
        Me.txtLabelWidth.Size = New System.Drawing.Size(43, 23)
        Me.txtLabelWidth.TabIndex = 2
        Me.txtLabelWidth.Tag2 = Nothing
        Me.txtLabelWidth.Text = "0"
        Me.txtLabelWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLabelHeight
        '
        Me.txtLabelHeight.AllowBlank = False
        Me.txtLabelHeight.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtLabelHeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLabelHeight.ColorChange = True
        Me.txtLabelHeight.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLabelHeight.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLabelHeight.Location = New System.Drawing.Point(133, 90)
        Me.txtLabelHeight.MaxLength = 6
        Me.txtLabelHeight.Name = "txtLabelHeight"
        Me.txtLabelHeight.NumberOnly = True
        Me.txtLabelHeight.Size = New System.Drawing.Size(43, 23)
        Me.txtLabelHeight.TabIndex = 6
        Me.txtLabelHeight.Tag2 = Nothing
        Me.txtLabelHeight.Text = "0"
        Me.txtLabelHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(23, 90)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 23)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "縦"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 42)
        Me.Label9.Margin = New System.Windows.Forms.Padding(0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 23)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "横"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.ForeColor = System.Drawing.Color.DimGray
        Me.Label24.Location = New System.Drawing.Point(9, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 12)
        Me.Label24.TabIndex = 57
        Me.Label24.Text = "一片サイズ"
        '
        'trbLabelWidth
        '
        Me.trbLabelWidth.BackColor = System.Drawing.Color.White
        Me.trbLabelWidth.LargeChange = 10
        Me.trbLabelWidth.Location = New System.Drawing.Point(69, 43)
        Me.trbLabelWidth.Maximum = 2100
        Me.trbLabelWidth.Name = "trbLabelWidth"
        Me.trbLabelWidth.Size = New System.Drawing.Size(67, 45)
        Me.trbLabelWidth.TabIndex = 1
        Me.trbLabelWidth.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'trbLabelHeight
        '
        Me.trbLabelHeight.BackColor = System.Drawing.Color.White
        Me.trbLabelHeight.LargeChange = 10
        Me.trbLabelHeight.Location = New System.Drawing.Point(69, 91)
        Me.trbLabelHeight.Maximum = 2100
        Me.trbLabelHeight.Name = "trbLabelHeight"
        Me.trbLabelHeight.Size = New System.Drawing.Size(67, 45)
        Me.trbLabelHeight.TabIndex = 5
        Me.trbLabelHeight.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(175, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 15)
        Me.Label15.TabIndex = 3
        Me.Label15.Text = "mm"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(175, 98)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 15)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "mm"
        '
        'txtSpecName
        '
        Me.txtSpecName.AllowBlank = False
        Me.txtSpecName.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtSpecName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSpecName.ColorChange = True
        Me.txtSpecName.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSpecName.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecName.Location = New System.Drawing.Point(584, 103)
        Me.txtSpecName.MaxLength = 25
        Me.txtSpecName.Name = "txtSpecName"
        Me.txtSpecName.NumberOnly = False
        Me.txtSpecName.Size = New System.Drawing.Size(208, 23)
        Me.txtSpecName.TabIndex = 2
        Me.txtSpecName.Tag2 = Nothing
        '
        'pnlBaseBack
        '
        Me.pnlBaseBack.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBaseBack.Location = New System.Drawing.Point(149, 47)
        Me.pnlBaseBack.Name = "pnlBaseBack"
        Me.pnlBaseBack.Size = New System.Drawing.Size(981, 761)
        Me.pnlBaseBack.TabIndex = 141
        '
        'Panel10
        '
        Me.Panel10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel10.Location = New System.Drawing.Point(157, 808)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(991, 74)
        Me.Panel10.TabIndex = 140
        '
        'frmSetupPaper
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1160, 882)
        Me.Controls.Add(Me.hscrBase)
        Me.Controls.Add(Me.vscrBase)
        Me.Controls.Add(Me.pnlBase)
        Me.Controls.Add(Me.pnlBaseBack)
        Me.Controls.Add(Me.Panel10)
        Me.Name = "frmSetupPaper"
        Me.Text = "frmPaperSize"
        Me.pnlBase.ResumeLayout(False)
        Me.pnlBase.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.trbHorizontalSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbVerticalSpace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.trbBottomMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbTopMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbRightMargin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbLeftMargin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.trbLabelWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbLabelHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
