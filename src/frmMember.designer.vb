Partial Class frmMember
    Inherits LabelPrintType12WithMember.frmChild

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMember))
        Me.hscrMaster = New System.Windows.Forms.HScrollBar
        Me.vscrMaster = New System.Windows.Forms.VScrollBar
        Me.pnlAddress = New System.Windows.Forms.Panel
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.cmbMailType2 = New CustomComboBox.CustomComboBox
        Me.cmbMailType1 = New CustomComboBox.CustomComboBox
        Me.txtMail1 = New ComTextBox.CustomTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtMemo1 = New ComTextBox.CustomTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnNew = New CustomImageButton.CustomImageButton
        Me.txtNameKana = New ComTextBox.CustomTextBox
        Me.btnSave = New CustomImageButton.CustomImageButton
        Me.txtName = New ComTextBox.CustomTextBox
        Me.btnDelete = New CustomImageButton.CustomImageButton
        Me.txtAdd1_01 = New ComTextBox.CustomTextBox
        Me.txtTel4 = New ComTextBox.CustomTextBox
        Me.txtTel3 = New ComTextBox.CustomTextBox
        Me.txtTel2 = New ComTextBox.CustomTextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.CustomTextBox2 = New ComTextBox.CustomTextBox
        Me.dtpMemorialDay = New CustomDateTimePicker.CustomDateTimePicker
        Me.txtMemo2 = New ComTextBox.CustomTextBox
        Me.CustomComboBox10 = New CustomComboBox.CustomComboBox
        Me.txtAdd1_02 = New ComTextBox.CustomTextBox
        Me.cmbTelType4 = New CustomComboBox.CustomComboBox
        Me.cmbTelType3 = New CustomComboBox.CustomComboBox
        Me.cmbTelType2 = New CustomComboBox.CustomComboBox
        Me.txtPostCD2_02 = New ComTextBox.CustomTextBox
        Me.txtPostCD1_02 = New ComTextBox.CustomTextBox
        Me.lblMemory = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnSearch1 = New System.Windows.Forms.Button
        Me.btnSearchPostCode1 = New System.Windows.Forms.Button
        Me.lblName = New System.Windows.Forms.Label
        Me.txtPostCD1_01 = New ComTextBox.CustomTextBox
        Me.lblNameKana = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.CustomTextBox1 = New ComTextBox.CustomTextBox
        Me.pnlMemberType = New System.Windows.Forms.Panel
        Me.rdoCorporation = New System.Windows.Forms.RadioButton
        Me.rdoPrivate = New System.Windows.Forms.RadioButton
        Me.txtTel1 = New ComTextBox.CustomTextBox
        Me.radPrintAddress2 = New System.Windows.Forms.RadioButton
        Me.txtMail2 = New ComTextBox.CustomTextBox
        Me.radPrintAddress1 = New System.Windows.Forms.RadioButton
        Me.txtMail3 = New ComTextBox.CustomTextBox
        Me.txtMail4 = New ComTextBox.CustomTextBox
        Me.btnSearch2 = New System.Windows.Forms.Button
        Me.cmbTelType1 = New CustomComboBox.CustomComboBox
        Me.lblExampleKana = New System.Windows.Forms.Label
        Me.lblExample = New System.Windows.Forms.Label
        Me.dtpBD = New CustomDateTimePicker.CustomDateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CustomComboBox9 = New CustomComboBox.CustomComboBox
        Me.txtYuubin1 = New ComTextBox.CustomTextBox
        Me.cmbMailType4 = New CustomComboBox.CustomComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbMailType3 = New CustomComboBox.CustomComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtAdd2_02 = New ComTextBox.CustomTextBox
        Me.btnSearchPostCode2 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPostCD2_01 = New ComTextBox.CustomTextBox
        Me.txtAdd2_01 = New ComTextBox.CustomTextBox
        Me.lblBD = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtYuubin2 = New ComTextBox.CustomTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblMode = New System.Windows.Forms.Label
        Me.pnlModeImage = New System.Windows.Forms.Panel
        Me.btnImport = New CustomImageButton.CustomImageButton
        Me.lsvMember = New CustomListView.CustomListView
        Me.lblAddressTopLeft = New System.Windows.Forms.Label
        Me.lblAddressHeaderBack = New System.Windows.Forms.Label
        Me.pnlSeal = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.btnDelete_Seal = New CustomImageButton.CustomImageButton
        Me.txtMemo1_Seal = New ComTextBox.CustomTextBox
        Me.btnSave_Seal = New CustomImageButton.CustomImageButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.CustomComboBox2 = New CustomComboBox.CustomComboBox
        Me.btnNew_Seal = New CustomImageButton.CustomImageButton
        Me.cmbSealType = New CustomComboBox.CustomComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNameKana_Seal = New ComTextBox.CustomTextBox
        Me.txtName_Seal = New ComTextBox.CustomTextBox
        Me.txtMemo2_Seal = New ComTextBox.CustomTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lsvSeal = New CustomListView.CustomListView
        Me.pnlModeImage_Seal = New System.Windows.Forms.Panel
        Me.lblSealMode = New System.Windows.Forms.Label
        Me.lblSealTopLeft = New System.Windows.Forms.Label
        Me.lblSealHeaderBack = New System.Windows.Forms.Label
        Me.btnSeal = New CustomImageButton.CustomImageButton
        Me.btnAddress = New CustomImageButton.CustomImageButton
        Me.btnTest1 = New System.Windows.Forms.Button
        Me.pnlMaster = New System.Windows.Forms.Panel
        Me.pnlMasterBack = New System.Windows.Forms.Panel
        Me.pnlAddress.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlMemberType.SuspendLayout()
        Me.pnlSeal.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'hscrMaster
        '
        Me.hscrMaster.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hscrMaster.LargeChange = 27
        Me.hscrMaster.Location = New System.Drawing.Point(130, 829)
        Me.hscrMaster.Maximum = 26
        Me.hscrMaster.Name = "hscrMaster"
        Me.hscrMaster.Size = New System.Drawing.Size(1004, 19)
        Me.hscrMaster.TabIndex = 217
        Me.hscrMaster.Visible = False
        '
        'vscrMaster
        '
        Me.vscrMaster.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vscrMaster.LargeChange = 27
        Me.vscrMaster.Location = New System.Drawing.Point(1134, 45)
        Me.vscrMaster.Maximum = 26
        Me.vscrMaster.Name = "vscrMaster"
        Me.vscrMaster.Size = New System.Drawing.Size(19, 781)
        Me.vscrMaster.TabIndex = 216
        '
        'pnlAddress
        '
        Me.pnlAddress.AutoScroll = True
        Me.pnlAddress.BackgroundImage = My.Resources.Resources.back001
        Me.pnlAddress.Controls.Add(Me.Panel8)
        Me.pnlAddress.Controls.Add(Me.Panel5)
        Me.pnlAddress.Controls.Add(Me.lblMode)
        Me.pnlAddress.Controls.Add(Me.pnlModeImage)
        Me.pnlAddress.Controls.Add(Me.btnImport)
        Me.pnlAddress.Controls.Add(Me.lsvMember)
        Me.pnlAddress.Controls.Add(Me.lblAddressTopLeft)
        Me.pnlAddress.Controls.Add(Me.lblAddressHeaderBack)
        Me.pnlAddress.Location = New System.Drawing.Point(138, 83)
        Me.pnlAddress.Name = "pnlAddress"
        Me.pnlAddress.Size = New System.Drawing.Size(995, 746)
        Me.pnlAddress.TabIndex = 79
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackgroundImage = My.Resources.Resources.back001_bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 743)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(995, 3)
        Me.Panel8.TabIndex = 172
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BackgroundImage = My.Resources.Resources.back003
        Me.Panel5.Controls.Add(Me.cmbMailType2)
        Me.Panel5.Controls.Add(Me.cmbMailType1)
        Me.Panel5.Controls.Add(Me.txtMail1)
        Me.Panel5.Controls.Add(Me.Panel2)
        Me.Panel5.Controls.Add(Me.txtMemo1)
        Me.Panel5.Controls.Add(Me.Label3)
        Me.Panel5.Controls.Add(Me.btnNew)
        Me.Panel5.Controls.Add(Me.txtNameKana)
        Me.Panel5.Controls.Add(Me.btnSave)
        Me.Panel5.Controls.Add(Me.txtName)
        Me.Panel5.Controls.Add(Me.btnDelete)
        Me.Panel5.Controls.Add(Me.txtAdd1_01)
        Me.Panel5.Controls.Add(Me.txtTel4)
        Me.Panel5.Controls.Add(Me.txtTel3)
        Me.Panel5.Controls.Add(Me.txtTel2)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.CustomTextBox2)
        Me.Panel5.Controls.Add(Me.dtpMemorialDay)
        Me.Panel5.Controls.Add(Me.txtMemo2)
        Me.Panel5.Controls.Add(Me.CustomComboBox10)
        Me.Panel5.Controls.Add(Me.txtAdd1_02)
        Me.Panel5.Controls.Add(Me.cmbTelType4)
        Me.Panel5.Controls.Add(Me.cmbTelType3)
        Me.Panel5.Controls.Add(Me.cmbTelType2)
        Me.Panel5.Controls.Add(Me.txtPostCD2_02)
        Me.Panel5.Controls.Add(Me.txtPostCD1_02)
        Me.Panel5.Controls.Add(Me.lblMemory)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Controls.Add(Me.btnSearch1)
        Me.Panel5.Controls.Add(Me.btnSearchPostCode1)
        Me.Panel5.Controls.Add(Me.lblName)
        Me.Panel5.Controls.Add(Me.txtPostCD1_01)
        Me.Panel5.Controls.Add(Me.lblNameKana)
        Me.Panel5.Controls.Add(Me.Panel4)
        Me.Panel5.Controls.Add(Me.CustomTextBox1)
        Me.Panel5.Controls.Add(Me.pnlMemberType)
        Me.Panel5.Controls.Add(Me.txtTel1)
        Me.Panel5.Controls.Add(Me.radPrintAddress2)
        Me.Panel5.Controls.Add(Me.txtMail2)
        Me.Panel5.Controls.Add(Me.radPrintAddress1)
        Me.Panel5.Controls.Add(Me.txtMail3)
        Me.Panel5.Controls.Add(Me.txtMail4)
        Me.Panel5.Controls.Add(Me.btnSearch2)
        Me.Panel5.Controls.Add(Me.cmbTelType1)
        Me.Panel5.Controls.Add(Me.lblExampleKana)
        Me.Panel5.Controls.Add(Me.lblExample)
        Me.Panel5.Controls.Add(Me.dtpBD)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Panel1)
        Me.Panel5.Controls.Add(Me.CustomComboBox9)
        Me.Panel5.Controls.Add(Me.txtYuubin1)
        Me.Panel5.Controls.Add(Me.cmbMailType4)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.cmbMailType3)
        Me.Panel5.Controls.Add(Me.Label16)
        Me.Panel5.Controls.Add(Me.txtAdd2_02)
        Me.Panel5.Controls.Add(Me.btnSearchPostCode2)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.txtPostCD2_01)
        Me.Panel5.Controls.Add(Me.txtAdd2_01)
        Me.Panel5.Controls.Add(Me.lblBD)
        Me.Panel5.Controls.Add(Me.Label33)
        Me.Panel5.Controls.Add(Me.Label14)
        Me.Panel5.Controls.Add(Me.txtYuubin2)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label38)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label35)
        Me.Panel5.Controls.Add(Me.Label36)
        Me.Panel5.Controls.Add(Me.Label37)
        Me.Panel5.Location = New System.Drawing.Point(328, 56)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(642, 672)
        Me.Panel5.TabIndex = 3
        '
        'cmbMailType2
        '
        Me.cmbMailType2.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbMailType2.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbMailType2.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMailType2.ColorChange = True
        Me.cmbMailType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMailType2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMailType2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbMailType2.FormattingEnabled = True
        Me.cmbMailType2.Location = New System.Drawing.Point(468, 455)
        Me.cmbMailType2.Name = "cmbMailType2"
        Me.cmbMailType2.Size = New System.Drawing.Size(145, 25)
        Me.cmbMailType2.TabIndex = 52
        '
        'cmbMailType1
        '
        Me.cmbMailType1.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbMailType1.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbMailType1.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMailType1.ColorChange = True
        Me.cmbMailType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMailType1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMailType1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbMailType1.FormattingEnabled = True
        Me.cmbMailType1.Location = New System.Drawing.Point(468, 432)
        Me.cmbMailType1.Name = "cmbMailType1"
        Me.cmbMailType1.Size = New System.Drawing.Size(145, 25)
        Me.cmbMailType1.TabIndex = 49
        '
        'txtMail1
        '
        Me.txtMail1.AllowBlank = True
        Me.txtMail1.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMail1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail1.ColorChange = True
        Me.txtMail1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMail1.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMail1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMail1.Location = New System.Drawing.Point(199, 432)
        Me.txtMail1.MaxLength = 255
        Me.txtMail1.Name = "txtMail1"
        Me.txtMail1.NumberOnly = False
        Me.txtMail1.Size = New System.Drawing.Size(270, 24)
        Me.txtMail1.TabIndex = 48
        Me.txtMail1.Tag2 = Nothing
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Location = New System.Drawing.Point(371, 416)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(140, 24)
        Me.Panel2.TabIndex = 46
        '
        'txtMemo1
        '
        Me.txtMemo1.AllowBlank = True
        Me.txtMemo1.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMemo1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMemo1.ColorChange = True
        Me.txtMemo1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMemo1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtMemo1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo1.Location = New System.Drawing.Point(199, 604)
        Me.txtMemo1.MaxLength = 50
        Me.txtMemo1.Name = "txtMemo1"
        Me.txtMemo1.NumberOnly = False
        Me.txtMemo1.Size = New System.Drawing.Size(361, 24)
        Me.txtMemo1.TabIndex = 67
        Me.txtMemo1.Tag2 = Nothing
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(37, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 17)
        Me.Label3.TabIndex = 139
        Me.Label3.Text = "●"
        '
        'btnNew
        '
        Me.btnNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnNew.DisabledImage = CType(resources.GetObject("btnNew.DisabledImage"), System.Drawing.Image)
        Me.btnNew.HoverImage = CType(resources.GetObject("btnNew.HoverImage"), System.Drawing.Image)
        Me.btnNew.Location = New System.Drawing.Point(409, 21)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.NormalImage = CType(resources.GetObject("btnNew.NormalImage"), System.Drawing.Image)
        Me.btnNew.PressedImage = CType(resources.GetObject("btnNew.PressedImage"), System.Drawing.Image)
        Me.btnNew.ShowFocusRect = False
        Me.btnNew.Size = New System.Drawing.Size(68, 27)
        Me.btnNew.TabIndex = 133
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNameKana
        '
        Me.txtNameKana.AllowBlank = True
        Me.txtNameKana.BorderColor = System.Drawing.Color.DarkGray
        Me.txtNameKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKana.ColorChange = True
        Me.txtNameKana.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNameKana.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtNameKana.Location = New System.Drawing.Point(199, 106)
        Me.txtNameKana.MaxLength = 100
        Me.txtNameKana.Name = "txtNameKana"
        Me.txtNameKana.NumberOnly = False
        Me.txtNameKana.Size = New System.Drawing.Size(275, 24)
        Me.txtNameKana.TabIndex = 7
        Me.txtNameKana.Tag2 = Nothing
        '
        'btnSave
        '
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.DisabledImage = My.Resources.Resources.btnFinish_i
        Me.btnSave.HoverImage = My.Resources.Resources.btnFinish_h
        Me.btnSave.Location = New System.Drawing.Point(477, 21)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.NormalImage = My.Resources.Resources.btnFinish_n
        Me.btnSave.PressedImage = My.Resources.Resources.btnFinish_d
        Me.btnSave.ShowFocusRect = False
        Me.btnSave.Size = New System.Drawing.Size(68, 27)
        Me.btnSave.TabIndex = 134
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName
        '
        Me.txtName.AllowBlank = True
        Me.txtName.BorderColor = System.Drawing.Color.DarkGray
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.ColorChange = True
        Me.txtName.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtName.Location = New System.Drawing.Point(199, 83)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.NumberOnly = False
        Me.txtName.Size = New System.Drawing.Size(275, 24)
        Me.txtName.TabIndex = 4
        Me.txtName.Tag2 = Nothing
        '
        'btnDelete
        '
        Me.btnDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDelete.DisabledImage = My.Resources.Resources.btnDelete_i
        Me.btnDelete.HoverImage = My.Resources.Resources.btnDelete_h
        Me.btnDelete.Location = New System.Drawing.Point(545, 21)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.NormalImage = My.Resources.Resources.btnDelete_n
        Me.btnDelete.PressedImage = My.Resources.Resources.btnDelete_d
        Me.btnDelete.ShowFocusRect = False
        Me.btnDelete.Size = New System.Drawing.Size(68, 27)
        Me.btnDelete.TabIndex = 135
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAdd1_01
        '
        Me.txtAdd1_01.AllowBlank = True
        Me.txtAdd1_01.BorderColor = System.Drawing.Color.DarkGray
        Me.txtAdd1_01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1_01.ColorChange = True
        Me.txtAdd1_01.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAdd1_01.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAdd1_01.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAdd1_01.Location = New System.Drawing.Point(199, 176)
        Me.txtAdd1_01.MaxLength = 50
        Me.txtAdd1_01.Name = "txtAdd1_01"
        Me.txtAdd1_01.NumberOnly = False
        Me.txtAdd1_01.Size = New System.Drawing.Size(361, 24)
        Me.txtAdd1_01.TabIndex = 18
        Me.txtAdd1_01.Tag2 = Nothing
        '
        'txtTel4
        '
        Me.txtTel4.AllowBlank = True
        Me.txtTel4.BorderColor = System.Drawing.Color.DarkGray
        Me.txtTel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel4.ColorChange = True
        Me.txtTel4.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTel4.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtTel4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTel4.Location = New System.Drawing.Point(199, 392)
        Me.txtTel4.MaxLength = 13
        Me.txtTel4.Name = "txtTel4"
        Me.txtTel4.NumberOnly = False
        Me.txtTel4.Size = New System.Drawing.Size(173, 24)
        Me.txtTel4.TabIndex = 44
        Me.txtTel4.Tag2 = Nothing
        '
        'txtTel3
        '
        Me.txtTel3.AllowBlank = True
        Me.txtTel3.BorderColor = System.Drawing.Color.DarkGray
        Me.txtTel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel3.ColorChange = True
        Me.txtTel3.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTel3.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtTel3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTel3.Location = New System.Drawing.Point(199, 369)
        Me.txtTel3.MaxLength = 13
        Me.txtTel3.Name = "txtTel3"
        Me.txtTel3.NumberOnly = False
        Me.txtTel3.Size = New System.Drawing.Size(173, 24)
        Me.txtTel3.TabIndex = 41
        Me.txtTel3.Tag2 = Nothing
        '
        'txtTel2
        '
        Me.txtTel2.AllowBlank = True
        Me.txtTel2.BorderColor = System.Drawing.Color.DarkGray
        Me.txtTel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel2.ColorChange = True
        Me.txtTel2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTel2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtTel2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTel2.Location = New System.Drawing.Point(199, 346)
        Me.txtTel2.MaxLength = 13
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.NumberOnly = False
        Me.txtTel2.Size = New System.Drawing.Size(173, 24)
        Me.txtTel2.TabIndex = 38
        Me.txtTel2.Tag2 = Nothing
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Location = New System.Drawing.Point(199, 588)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(172, 25)
        Me.Panel3.TabIndex = 63
        '
        'CustomTextBox2
        '
        Me.CustomTextBox2.AllowBlank = True
        Me.CustomTextBox2.BorderColor = System.Drawing.Color.DarkGray
        Me.CustomTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox2.ColorChange = True
        Me.CustomTextBox2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CustomTextBox2.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomTextBox2.Location = New System.Drawing.Point(199, 587)
        Me.CustomTextBox2.MaxLength = 255
        Me.CustomTextBox2.Name = "CustomTextBox2"
        Me.CustomTextBox2.NumberOnly = False
        Me.CustomTextBox2.Size = New System.Drawing.Size(172, 24)
        Me.CustomTextBox2.TabIndex = 132
        Me.CustomTextBox2.Tag2 = Nothing
        '
        'dtpMemorialDay
        '
        Me.dtpMemorialDay.BorderColor = System.Drawing.Color.DarkGray
        Me.dtpMemorialDay.BottomBorderColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.dtpMemorialDay.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtpMemorialDay.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.dtpMemorialDay.Location = New System.Drawing.Point(199, 564)
        Me.dtpMemorialDay.Name = "dtpMemorialDay"
        Me.dtpMemorialDay.Size = New System.Drawing.Size(172, 24)
        Me.dtpMemorialDay.TabIndex = 64
        '
        'txtMemo2
        '
        Me.txtMemo2.AllowBlank = True
        Me.txtMemo2.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMemo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMemo2.ColorChange = True
        Me.txtMemo2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMemo2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtMemo2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo2.Location = New System.Drawing.Point(199, 627)
        Me.txtMemo2.MaxLength = 50
        Me.txtMemo2.Name = "txtMemo2"
        Me.txtMemo2.NumberOnly = False
        Me.txtMemo2.Size = New System.Drawing.Size(361, 24)
        Me.txtMemo2.TabIndex = 69
        Me.txtMemo2.Tag2 = Nothing
        '
        'CustomComboBox10
        '
        Me.CustomComboBox10.BorderColor = System.Drawing.Color.DarkGray
        Me.CustomComboBox10.ButtonColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox10.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomComboBox10.ColorChange = True
        Me.CustomComboBox10.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CustomComboBox10.FormattingEnabled = True
        Me.CustomComboBox10.Location = New System.Drawing.Point(371, 415)
        Me.CustomComboBox10.Name = "CustomComboBox10"
        Me.CustomComboBox10.Size = New System.Drawing.Size(140, 20)
        Me.CustomComboBox10.TabIndex = 123
        '
        'txtAdd1_02
        '
        Me.txtAdd1_02.AllowBlank = True
        Me.txtAdd1_02.BorderColor = System.Drawing.Color.DarkGray
        Me.txtAdd1_02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd1_02.ColorChange = True
        Me.txtAdd1_02.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAdd1_02.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtAdd1_02.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAdd1_02.Location = New System.Drawing.Point(199, 199)
        Me.txtAdd1_02.MaxLength = 50
        Me.txtAdd1_02.Name = "txtAdd1_02"
        Me.txtAdd1_02.NumberOnly = False
        Me.txtAdd1_02.Size = New System.Drawing.Size(361, 24)
        Me.txtAdd1_02.TabIndex = 20
        Me.txtAdd1_02.Tag2 = Nothing
        '
        'cmbTelType4
        '
        Me.cmbTelType4.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbTelType4.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbTelType4.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTelType4.ColorChange = True
        Me.cmbTelType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelType4.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTelType4.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbTelType4.FormattingEnabled = True
        Me.cmbTelType4.Location = New System.Drawing.Point(371, 392)
        Me.cmbTelType4.Name = "cmbTelType4"
        Me.cmbTelType4.Size = New System.Drawing.Size(140, 25)
        Me.cmbTelType4.TabIndex = 45
        '
        'cmbTelType3
        '
        Me.cmbTelType3.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbTelType3.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbTelType3.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTelType3.ColorChange = True
        Me.cmbTelType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelType3.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTelType3.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbTelType3.FormattingEnabled = True
        Me.cmbTelType3.Location = New System.Drawing.Point(371, 369)
        Me.cmbTelType3.Name = "cmbTelType3"
        Me.cmbTelType3.Size = New System.Drawing.Size(140, 25)
        Me.cmbTelType3.TabIndex = 42
        '
        'cmbTelType2
        '
        Me.cmbTelType2.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbTelType2.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbTelType2.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTelType2.ColorChange = True
        Me.cmbTelType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelType2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTelType2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbTelType2.FormattingEnabled = True
        Me.cmbTelType2.Location = New System.Drawing.Point(371, 346)
        Me.cmbTelType2.Name = "cmbTelType2"
        Me.cmbTelType2.Size = New System.Drawing.Size(140, 25)
        Me.cmbTelType2.TabIndex = 39
        '
        'txtPostCD2_02
        '
        Me.txtPostCD2_02.AllowBlank = True
        Me.txtPostCD2_02.BorderColor = System.Drawing.Color.DarkGray
        Me.txtPostCD2_02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCD2_02.ColorChange = True
        Me.txtPostCD2_02.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPostCD2_02.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtPostCD2_02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPostCD2_02.Location = New System.Drawing.Point(272, 238)
        Me.txtPostCD2_02.MaxLength = 4
        Me.txtPostCD2_02.Name = "txtPostCD2_02"
        Me.txtPostCD2_02.NumberOnly = False
        Me.txtPostCD2_02.Size = New System.Drawing.Size(45, 24)
        Me.txtPostCD2_02.TabIndex = 26
        Me.txtPostCD2_02.Tag2 = Nothing
        Me.txtPostCD2_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPostCD1_02
        '
        Me.txtPostCD1_02.AllowBlank = True
        Me.txtPostCD1_02.BorderColor = System.Drawing.Color.DarkGray
        Me.txtPostCD1_02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCD1_02.ColorChange = True
        Me.txtPostCD1_02.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPostCD1_02.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtPostCD1_02.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPostCD1_02.Location = New System.Drawing.Point(272, 153)
        Me.txtPostCD1_02.MaxLength = 4
        Me.txtPostCD1_02.Name = "txtPostCD1_02"
        Me.txtPostCD1_02.NumberOnly = False
        Me.txtPostCD1_02.Size = New System.Drawing.Size(45, 24)
        Me.txtPostCD1_02.TabIndex = 13
        Me.txtPostCD1_02.Tag2 = Nothing
        Me.txtPostCD1_02.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblMemory
        '
        Me.lblMemory.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblMemory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMemory.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemory.ForeColor = System.Drawing.Color.DimGray
        Me.lblMemory.Location = New System.Drawing.Point(32, 564)
        Me.lblMemory.Name = "lblMemory"
        Me.lblMemory.Size = New System.Drawing.Size(168, 24)
        Me.lblMemory.TabIndex = 63
        Me.lblMemory.Text = "記念日 "
        Me.lblMemory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(32, 176)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 24)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "都道府県・市区町村・町名 "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch1
        '
        Me.btnSearch1.BackgroundImage = My.Resources.Resources.btnSubSearch
        Me.btnSearch1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSearch1.Location = New System.Drawing.Point(376, 152)
        Me.btnSearch1.Name = "btnSearch1"
        Me.btnSearch1.Size = New System.Drawing.Size(25, 26)
        Me.btnSearch1.TabIndex = 15
        Me.btnSearch1.UseVisualStyleBackColor = True
        '
        'btnSearchPostCode1
        '
        Me.btnSearchPostCode1.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchPostCode1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSearchPostCode1.Location = New System.Drawing.Point(315, 152)
        Me.btnSearchPostCode1.Name = "btnSearchPostCode1"
        Me.btnSearchPostCode1.Size = New System.Drawing.Size(63, 26)
        Me.btnSearchPostCode1.TabIndex = 14
        Me.btnSearchPostCode1.Text = "自動入力"
        Me.btnSearchPostCode1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearchPostCode1.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.DimGray
        Me.lblName.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblName.Location = New System.Drawing.Point(32, 83)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(168, 24)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "名前 または 法人名 "
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCD1_01
        '
        Me.txtPostCD1_01.AllowBlank = True
        Me.txtPostCD1_01.BorderColor = System.Drawing.Color.DarkGray
        Me.txtPostCD1_01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCD1_01.ColorChange = True
        Me.txtPostCD1_01.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPostCD1_01.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtPostCD1_01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPostCD1_01.Location = New System.Drawing.Point(215, 153)
        Me.txtPostCD1_01.MaxLength = 3
        Me.txtPostCD1_01.Name = "txtPostCD1_01"
        Me.txtPostCD1_01.NumberOnly = False
        Me.txtPostCD1_01.Size = New System.Drawing.Size(40, 24)
        Me.txtPostCD1_01.TabIndex = 11
        Me.txtPostCD1_01.Tag2 = Nothing
        Me.txtPostCD1_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNameKana
        '
        Me.lblNameKana.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblNameKana.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNameKana.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNameKana.ForeColor = System.Drawing.Color.DimGray
        Me.lblNameKana.Location = New System.Drawing.Point(32, 106)
        Me.lblNameKana.Name = "lblNameKana"
        Me.lblNameKana.Size = New System.Drawing.Size(168, 24)
        Me.lblNameKana.TabIndex = 6
        Me.lblNameKana.Text = "名前 ふりがな "
        Me.lblNameKana.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Location = New System.Drawing.Point(199, 565)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(172, 25)
        Me.Panel4.TabIndex = 62
        '
        'CustomTextBox1
        '
        Me.CustomTextBox1.AllowBlank = True
        Me.CustomTextBox1.BorderColor = System.Drawing.Color.DarkGray
        Me.CustomTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CustomTextBox1.ColorChange = True
        Me.CustomTextBox1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CustomTextBox1.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CustomTextBox1.Location = New System.Drawing.Point(199, 564)
        Me.CustomTextBox1.MaxLength = 255
        Me.CustomTextBox1.Name = "CustomTextBox1"
        Me.CustomTextBox1.NumberOnly = False
        Me.CustomTextBox1.Size = New System.Drawing.Size(172, 24)
        Me.CustomTextBox1.TabIndex = 131
        Me.CustomTextBox1.Tag2 = Nothing
        '
        'pnlMemberType
        '
        Me.pnlMemberType.BackColor = System.Drawing.Color.White
        Me.pnlMemberType.Controls.Add(Me.rdoCorporation)
        Me.pnlMemberType.Controls.Add(Me.rdoPrivate)
        Me.pnlMemberType.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.pnlMemberType.Location = New System.Drawing.Point(31, 36)
        Me.pnlMemberType.Name = "pnlMemberType"
        Me.pnlMemberType.Size = New System.Drawing.Size(217, 41)
        Me.pnlMemberType.TabIndex = 130
        '
        'rdoCorporation
        '
        Me.rdoCorporation.AutoSize = True
        Me.rdoCorporation.ForeColor = System.Drawing.Color.DimGray
        Me.rdoCorporation.Location = New System.Drawing.Point(97, 16)
        Me.rdoCorporation.Name = "rdoCorporation"
        Me.rdoCorporation.Size = New System.Drawing.Size(85, 21)
        Me.rdoCorporation.TabIndex = 1
        Me.rdoCorporation.Text = "法人・組織"
        Me.rdoCorporation.UseVisualStyleBackColor = True
        '
        'rdoPrivate
        '
        Me.rdoPrivate.AutoSize = True
        Me.rdoPrivate.ForeColor = System.Drawing.Color.DimGray
        Me.rdoPrivate.Location = New System.Drawing.Point(20, 16)
        Me.rdoPrivate.Name = "rdoPrivate"
        Me.rdoPrivate.Size = New System.Drawing.Size(52, 21)
        Me.rdoPrivate.TabIndex = 0
        Me.rdoPrivate.TabStop = True
        Me.rdoPrivate.Text = "個人"
        Me.rdoPrivate.UseVisualStyleBackColor = True
        '
        'txtTel1
        '
        Me.txtTel1.AllowBlank = True
        Me.txtTel1.BorderColor = System.Drawing.Color.DarkGray
        Me.txtTel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel1.ColorChange = True
        Me.txtTel1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTel1.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtTel1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtTel1.Location = New System.Drawing.Point(199, 323)
        Me.txtTel1.MaxLength = 13
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.NumberOnly = False
        Me.txtTel1.Size = New System.Drawing.Size(173, 24)
        Me.txtTel1.TabIndex = 35
        Me.txtTel1.Tag2 = Nothing
        '
        'radPrintAddress2
        '
        Me.radPrintAddress2.AutoSize = True
        Me.radPrintAddress2.BackColor = System.Drawing.Color.Transparent
        Me.radPrintAddress2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.radPrintAddress2.ForeColor = System.Drawing.Color.DimGray
        Me.radPrintAddress2.Location = New System.Drawing.Point(435, 238)
        Me.radPrintAddress2.Name = "radPrintAddress2"
        Me.radPrintAddress2.Size = New System.Drawing.Size(122, 21)
        Me.radPrintAddress2.TabIndex = 29
        Me.radPrintAddress2.Text = "住所２を印刷する"
        Me.radPrintAddress2.UseVisualStyleBackColor = False
        '
        'txtMail2
        '
        Me.txtMail2.AllowBlank = True
        Me.txtMail2.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMail2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail2.ColorChange = True
        Me.txtMail2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMail2.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMail2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMail2.Location = New System.Drawing.Point(199, 455)
        Me.txtMail2.MaxLength = 255
        Me.txtMail2.Name = "txtMail2"
        Me.txtMail2.NumberOnly = False
        Me.txtMail2.Size = New System.Drawing.Size(270, 24)
        Me.txtMail2.TabIndex = 51
        Me.txtMail2.Tag2 = Nothing
        '
        'radPrintAddress1
        '
        Me.radPrintAddress1.AutoSize = True
        Me.radPrintAddress1.BackColor = System.Drawing.Color.Transparent
        Me.radPrintAddress1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.radPrintAddress1.ForeColor = System.Drawing.Color.DimGray
        Me.radPrintAddress1.Location = New System.Drawing.Point(435, 153)
        Me.radPrintAddress1.Name = "radPrintAddress1"
        Me.radPrintAddress1.Size = New System.Drawing.Size(122, 21)
        Me.radPrintAddress1.TabIndex = 16
        Me.radPrintAddress1.TabStop = True
        Me.radPrintAddress1.Text = "住所１を印刷する"
        Me.radPrintAddress1.UseVisualStyleBackColor = False
        '
        'txtMail3
        '
        Me.txtMail3.AllowBlank = True
        Me.txtMail3.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMail3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail3.ColorChange = True
        Me.txtMail3.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMail3.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMail3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMail3.Location = New System.Drawing.Point(199, 478)
        Me.txtMail3.MaxLength = 255
        Me.txtMail3.Name = "txtMail3"
        Me.txtMail3.NumberOnly = False
        Me.txtMail3.Size = New System.Drawing.Size(270, 24)
        Me.txtMail3.TabIndex = 54
        Me.txtMail3.Tag2 = Nothing
        '
        'txtMail4
        '
        Me.txtMail4.AllowBlank = True
        Me.txtMail4.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMail4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail4.ColorChange = True
        Me.txtMail4.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMail4.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMail4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtMail4.Location = New System.Drawing.Point(199, 501)
        Me.txtMail4.MaxLength = 255
        Me.txtMail4.Name = "txtMail4"
        Me.txtMail4.NumberOnly = False
        Me.txtMail4.Size = New System.Drawing.Size(270, 24)
        Me.txtMail4.TabIndex = 57
        Me.txtMail4.Tag2 = Nothing
        '
        'btnSearch2
        '
        Me.btnSearch2.BackgroundImage = My.Resources.Resources.btnSubSearch
        Me.btnSearch2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSearch2.Location = New System.Drawing.Point(376, 237)
        Me.btnSearch2.Name = "btnSearch2"
        Me.btnSearch2.Size = New System.Drawing.Size(25, 26)
        Me.btnSearch2.TabIndex = 28
        Me.btnSearch2.UseVisualStyleBackColor = True
        '
        'cmbTelType1
        '
        Me.cmbTelType1.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbTelType1.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbTelType1.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbTelType1.ColorChange = True
        Me.cmbTelType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTelType1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbTelType1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbTelType1.FormattingEnabled = True
        Me.cmbTelType1.Location = New System.Drawing.Point(371, 323)
        Me.cmbTelType1.Name = "cmbTelType1"
        Me.cmbTelType1.Size = New System.Drawing.Size(140, 25)
        Me.cmbTelType1.TabIndex = 36
        '
        'lblExampleKana
        '
        Me.lblExampleKana.BackColor = System.Drawing.Color.Transparent
        Me.lblExampleKana.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExampleKana.ForeColor = System.Drawing.Color.DarkGray
        Me.lblExampleKana.Location = New System.Drawing.Point(477, 110)
        Me.lblExampleKana.Name = "lblExampleKana"
        Me.lblExampleKana.Size = New System.Drawing.Size(157, 20)
        Me.lblExampleKana.TabIndex = 8
        Me.lblExampleKana.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExample
        '
        Me.lblExample.BackColor = System.Drawing.Color.Transparent
        Me.lblExample.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblExample.ForeColor = System.Drawing.Color.DarkGray
        Me.lblExample.Location = New System.Drawing.Point(477, 89)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(157, 20)
        Me.lblExample.TabIndex = 5
        Me.lblExample.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpBD
        '
        Me.dtpBD.BorderColor = System.Drawing.Color.DarkGray
        Me.dtpBD.BottomBorderColor = System.Drawing.Color.FromArgb(CType(CType(227, Byte), Integer), CType(CType(233, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.dtpBD.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.dtpBD.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.dtpBD.Location = New System.Drawing.Point(199, 541)
        Me.dtpBD.Name = "dtpBD"
        Me.dtpBD.Size = New System.Drawing.Size(172, 24)
        Me.dtpBD.TabIndex = 61
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.White
        Me.Label31.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.Label31.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label31.Location = New System.Drawing.Point(255, 155)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(19, 20)
        Me.Label31.TabIndex = 12
        Me.Label31.Text = "ー"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Location = New System.Drawing.Point(468, 525)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(145, 24)
        Me.Panel1.TabIndex = 59
        '
        'CustomComboBox9
        '
        Me.CustomComboBox9.BorderColor = System.Drawing.Color.DarkGray
        Me.CustomComboBox9.ButtonColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox9.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomComboBox9.ColorChange = True
        Me.CustomComboBox9.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CustomComboBox9.FormattingEnabled = True
        Me.CustomComboBox9.Location = New System.Drawing.Point(468, 524)
        Me.CustomComboBox9.Name = "CustomComboBox9"
        Me.CustomComboBox9.Size = New System.Drawing.Size(145, 20)
        Me.CustomComboBox9.TabIndex = 121
        '
        'txtYuubin1
        '
        Me.txtYuubin1.AllowBlank = True
        Me.txtYuubin1.BorderColor = System.Drawing.Color.DarkGray
        Me.txtYuubin1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYuubin1.ColorChange = True
        Me.txtYuubin1.Enabled = False
        Me.txtYuubin1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtYuubin1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtYuubin1.Location = New System.Drawing.Point(199, 153)
        Me.txtYuubin1.Name = "txtYuubin1"
        Me.txtYuubin1.NumberOnly = False
        Me.txtYuubin1.Size = New System.Drawing.Size(17, 24)
        Me.txtYuubin1.TabIndex = 10
        Me.txtYuubin1.Tag2 = Nothing
        Me.txtYuubin1.Text = "〒"
        Me.txtYuubin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbMailType4
        '
        Me.cmbMailType4.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbMailType4.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbMailType4.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMailType4.ColorChange = True
        Me.cmbMailType4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMailType4.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMailType4.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbMailType4.FormattingEnabled = True
        Me.cmbMailType4.Location = New System.Drawing.Point(468, 501)
        Me.cmbMailType4.Name = "cmbMailType4"
        Me.cmbMailType4.Size = New System.Drawing.Size(145, 25)
        Me.cmbMailType4.TabIndex = 58
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(32, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 24)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "住所1 "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMailType3
        '
        Me.cmbMailType3.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbMailType3.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbMailType3.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbMailType3.ColorChange = True
        Me.cmbMailType3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMailType3.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbMailType3.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbMailType3.FormattingEnabled = True
        Me.cmbMailType3.Location = New System.Drawing.Point(468, 478)
        Me.cmbMailType3.Name = "cmbMailType3"
        Me.cmbMailType3.Size = New System.Drawing.Size(145, 25)
        Me.cmbMailType3.TabIndex = 55
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(32, 199)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(168, 24)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "番地・建物名 "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAdd2_02
        '
        Me.txtAdd2_02.AllowBlank = True
        Me.txtAdd2_02.BorderColor = System.Drawing.Color.DarkGray
        Me.txtAdd2_02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2_02.ColorChange = True
        Me.txtAdd2_02.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAdd2_02.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtAdd2_02.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAdd2_02.Location = New System.Drawing.Point(199, 284)
        Me.txtAdd2_02.MaxLength = 50
        Me.txtAdd2_02.Name = "txtAdd2_02"
        Me.txtAdd2_02.NumberOnly = False
        Me.txtAdd2_02.Size = New System.Drawing.Size(361, 24)
        Me.txtAdd2_02.TabIndex = 33
        Me.txtAdd2_02.Tag2 = Nothing
        '
        'btnSearchPostCode2
        '
        Me.btnSearchPostCode2.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchPostCode2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSearchPostCode2.Location = New System.Drawing.Point(315, 237)
        Me.btnSearchPostCode2.Name = "btnSearchPostCode2"
        Me.btnSearchPostCode2.Size = New System.Drawing.Size(63, 26)
        Me.btnSearchPostCode2.TabIndex = 27
        Me.btnSearchPostCode2.Text = "自動入力"
        Me.btnSearchPostCode2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(32, 627)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 24)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "備考2 "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPostCD2_01
        '
        Me.txtPostCD2_01.AllowBlank = True
        Me.txtPostCD2_01.BorderColor = System.Drawing.Color.DarkGray
        Me.txtPostCD2_01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCD2_01.ColorChange = True
        Me.txtPostCD2_01.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPostCD2_01.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtPostCD2_01.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPostCD2_01.Location = New System.Drawing.Point(215, 238)
        Me.txtPostCD2_01.MaxLength = 3
        Me.txtPostCD2_01.Name = "txtPostCD2_01"
        Me.txtPostCD2_01.NumberOnly = False
        Me.txtPostCD2_01.Size = New System.Drawing.Size(40, 24)
        Me.txtPostCD2_01.TabIndex = 23
        Me.txtPostCD2_01.Tag2 = Nothing
        Me.txtPostCD2_01.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAdd2_01
        '
        Me.txtAdd2_01.AllowBlank = True
        Me.txtAdd2_01.BorderColor = System.Drawing.Color.DarkGray
        Me.txtAdd2_01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAdd2_01.ColorChange = True
        Me.txtAdd2_01.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAdd2_01.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtAdd2_01.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAdd2_01.Location = New System.Drawing.Point(199, 261)
        Me.txtAdd2_01.MaxLength = 50
        Me.txtAdd2_01.Name = "txtAdd2_01"
        Me.txtAdd2_01.NumberOnly = False
        Me.txtAdd2_01.Size = New System.Drawing.Size(361, 24)
        Me.txtAdd2_01.TabIndex = 31
        Me.txtAdd2_01.Tag2 = Nothing
        '
        'lblBD
        '
        Me.lblBD.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblBD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBD.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBD.ForeColor = System.Drawing.Color.DimGray
        Me.lblBD.Location = New System.Drawing.Point(32, 541)
        Me.lblBD.Name = "lblBD"
        Me.lblBD.Size = New System.Drawing.Size(168, 24)
        Me.lblBD.TabIndex = 60
        Me.lblBD.Text = "誕生日 "
        Me.lblBD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.White
        Me.Label33.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.Label33.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label33.Location = New System.Drawing.Point(255, 240)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(19, 20)
        Me.Label33.TabIndex = 24
        Me.Label33.Text = "ー"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(32, 604)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(168, 24)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "備考1 "
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtYuubin2
        '
        Me.txtYuubin2.AllowBlank = True
        Me.txtYuubin2.BorderColor = System.Drawing.Color.DarkGray
        Me.txtYuubin2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYuubin2.ColorChange = True
        Me.txtYuubin2.Enabled = False
        Me.txtYuubin2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtYuubin2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtYuubin2.Location = New System.Drawing.Point(199, 238)
        Me.txtYuubin2.Name = "txtYuubin2"
        Me.txtYuubin2.NumberOnly = False
        Me.txtYuubin2.Size = New System.Drawing.Size(17, 24)
        Me.txtYuubin2.TabIndex = 22
        Me.txtYuubin2.Tag2 = Nothing
        Me.txtYuubin2.Text = "〒"
        Me.txtYuubin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(32, 501)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(168, 24)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = " メールアドレス4 /  用途  "
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label32.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.DimGray
        Me.Label32.Location = New System.Drawing.Point(32, 238)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(168, 24)
        Me.Label32.TabIndex = 21
        Me.Label32.Text = "住所2 "
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(32, 478)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 24)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = " メールアドレス3 /  用途  "
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.DimGray
        Me.Label26.Location = New System.Drawing.Point(32, 261)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(168, 24)
        Me.Label26.TabIndex = 30
        Me.Label26.Text = "都道府県・市区町村・町名 "
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(32, 455)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(168, 24)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = " メールアドレス2 /  用途  "
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(32, 284)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(168, 24)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "番地・建物名 "
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label38.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label38.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Location = New System.Drawing.Point(32, 432)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(168, 24)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = " メールアドレス1 /  用途  "
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label34.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.DimGray
        Me.Label34.Location = New System.Drawing.Point(32, 323)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(168, 24)
        Me.Label34.TabIndex = 34
        Me.Label34.Text = "電話番号1  /  用途 "
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label35.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(32, 346)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(168, 24)
        Me.Label35.TabIndex = 37
        Me.Label35.Text = "電話番号2  /  用途 "
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label36.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label36.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(32, 369)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(168, 24)
        Me.Label36.TabIndex = 40
        Me.Label36.Text = "電話番号3  /  用途 "
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label37.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label37.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.Location = New System.Drawing.Point(32, 392)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(168, 24)
        Me.Label37.TabIndex = 43
        Me.Label37.Text = "電話番号4  /  用途 "
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMode
        '
        Me.lblMode.BackColor = System.Drawing.Color.Transparent
        Me.lblMode.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.Black
        Me.lblMode.Location = New System.Drawing.Point(363, 34)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(157, 20)
        Me.lblMode.TabIndex = 137
        Me.lblMode.Text = " 宛先の追加"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlModeImage
        '
        Me.pnlModeImage.BackgroundImage = My.Resources.Resources._new
        Me.pnlModeImage.Location = New System.Drawing.Point(335, 28)
        Me.pnlModeImage.Name = "pnlModeImage"
        Me.pnlModeImage.Size = New System.Drawing.Size(25, 28)
        Me.pnlModeImage.TabIndex = 138
        '
        'btnImport
        '
        Me.btnImport.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnImport.DisabledImage = Nothing
        Me.btnImport.HoverImage = My.Resources.Resources.btnImport_h
        Me.btnImport.Location = New System.Drawing.Point(22, 30)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.NormalImage = My.Resources.Resources.btnImport_n
        Me.btnImport.PressedImage = My.Resources.Resources.btnImport_d
        Me.btnImport.ShowFocusRect = False
        Me.btnImport.Size = New System.Drawing.Size(160, 27)
        Me.btnImport.TabIndex = 5
        Me.btnImport.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lsvMember
        '
        Me.lsvMember.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvMember.CurrentCursor = 0
        Me.lsvMember.ListViewCurrentColumn = Nothing
        Me.lsvMember.ListViewItemTag = 0
        Me.lsvMember.Location = New System.Drawing.Point(22, 57)
        Me.lsvMember.Name = "lsvMember"
        Me.lsvMember.SelectedRecord_ID = 0
        Me.lsvMember.SelectWithoutControl = False
        Me.lsvMember.Size = New System.Drawing.Size(268, 671)
        Me.lsvMember.TabIndex = 2
        Me.lsvMember.UseCompatibleStateImageBehavior = False
        '
        'lblAddressTopLeft
        '
        Me.lblAddressTopLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblAddressTopLeft.Name = "lblAddressTopLeft"
        Me.lblAddressTopLeft.Size = New System.Drawing.Size(1, 1)
        Me.lblAddressTopLeft.TabIndex = 140
        '
        'lblAddressHeaderBack
        '
        Me.lblAddressHeaderBack.BackColor = System.Drawing.Color.Transparent
        Me.lblAddressHeaderBack.Location = New System.Drawing.Point(294, 1)
        Me.lblAddressHeaderBack.Name = "lblAddressHeaderBack"
        Me.lblAddressHeaderBack.Size = New System.Drawing.Size(695, 100)
        Me.lblAddressHeaderBack.TabIndex = 139
        '
        'pnlSeal
        '
        Me.pnlSeal.AutoScroll = True
        Me.pnlSeal.BackgroundImage = My.Resources.Resources.back001
        Me.pnlSeal.Controls.Add(Me.Panel9)
        Me.pnlSeal.Controls.Add(Me.Panel7)
        Me.pnlSeal.Controls.Add(Me.lsvSeal)
        Me.pnlSeal.Controls.Add(Me.pnlModeImage_Seal)
        Me.pnlSeal.Controls.Add(Me.lblSealMode)
        Me.pnlSeal.Controls.Add(Me.lblSealTopLeft)
        Me.pnlSeal.Controls.Add(Me.lblSealHeaderBack)
        Me.pnlSeal.Location = New System.Drawing.Point(64, 83)
        Me.pnlSeal.Name = "pnlSeal"
        Me.pnlSeal.Size = New System.Drawing.Size(995, 746)
        Me.pnlSeal.TabIndex = 78
        '
        'Panel9
        '
        Me.Panel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel9.BackgroundImage = My.Resources.Resources.back001_bottom
        Me.Panel9.Location = New System.Drawing.Point(0, 743)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(995, 3)
        Me.Panel9.TabIndex = 173
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BackgroundImage = My.Resources.Resources.back004
        Me.Panel7.Controls.Add(Me.btnDelete_Seal)
        Me.Panel7.Controls.Add(Me.txtMemo1_Seal)
        Me.Panel7.Controls.Add(Me.btnSave_Seal)
        Me.Panel7.Controls.Add(Me.Panel6)
        Me.Panel7.Controls.Add(Me.CustomComboBox2)
        Me.Panel7.Controls.Add(Me.btnNew_Seal)
        Me.Panel7.Controls.Add(Me.cmbSealType)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Label1)
        Me.Panel7.Controls.Add(Me.txtNameKana_Seal)
        Me.Panel7.Controls.Add(Me.txtName_Seal)
        Me.Panel7.Controls.Add(Me.txtMemo2_Seal)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Controls.Add(Me.Label22)
        Me.Panel7.Controls.Add(Me.Label25)
        Me.Panel7.Location = New System.Drawing.Point(328, 56)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(642, 290)
        Me.Panel7.TabIndex = 3
        '
        'btnDelete_Seal
        '
        Me.btnDelete_Seal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDelete_Seal.DisabledImage = My.Resources.Resources.btnDelete_i
        Me.btnDelete_Seal.HoverImage = My.Resources.Resources.btnDelete_h
        Me.btnDelete_Seal.Location = New System.Drawing.Point(545, 21)
        Me.btnDelete_Seal.Name = "btnDelete_Seal"
        Me.btnDelete_Seal.NormalImage = My.Resources.Resources.btnDelete_n
        Me.btnDelete_Seal.PressedImage = My.Resources.Resources.btnDelete_d
        Me.btnDelete_Seal.ShowFocusRect = False
        Me.btnDelete_Seal.Size = New System.Drawing.Size(68, 27)
        Me.btnDelete_Seal.TabIndex = 2
        Me.btnDelete_Seal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMemo1_Seal
        '
        Me.txtMemo1_Seal.AllowBlank = True
        Me.txtMemo1_Seal.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMemo1_Seal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMemo1_Seal.ColorChange = True
        Me.txtMemo1_Seal.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMemo1_Seal.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtMemo1_Seal.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo1_Seal.Location = New System.Drawing.Point(199, 193)
        Me.txtMemo1_Seal.MaxLength = 50
        Me.txtMemo1_Seal.Name = "txtMemo1_Seal"
        Me.txtMemo1_Seal.NumberOnly = False
        Me.txtMemo1_Seal.Size = New System.Drawing.Size(361, 24)
        Me.txtMemo1_Seal.TabIndex = 10
        Me.txtMemo1_Seal.Tag2 = Nothing
        '
        'btnSave_Seal
        '
        Me.btnSave_Seal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave_Seal.DisabledImage = My.Resources.Resources.btnFinish_i
        Me.btnSave_Seal.HoverImage = My.Resources.Resources.btnFinish_h
        Me.btnSave_Seal.Location = New System.Drawing.Point(477, 21)
        Me.btnSave_Seal.Name = "btnSave_Seal"
        Me.btnSave_Seal.NormalImage = My.Resources.Resources.btnFinish_n
        Me.btnSave_Seal.PressedImage = My.Resources.Resources.btnFinish_d
        Me.btnSave_Seal.ShowFocusRect = False
        Me.btnSave_Seal.Size = New System.Drawing.Size(68, 27)
        Me.btnSave_Seal.TabIndex = 1
        Me.btnSave_Seal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Location = New System.Drawing.Point(199, 175)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(145, 24)
        Me.Panel6.TabIndex = 145
        '
        'CustomComboBox2
        '
        Me.CustomComboBox2.BorderColor = System.Drawing.Color.DarkGray
        Me.CustomComboBox2.ButtonColor = System.Drawing.SystemColors.Control
        Me.CustomComboBox2.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.CustomComboBox2.ColorChange = True
        Me.CustomComboBox2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CustomComboBox2.FormattingEnabled = True
        Me.CustomComboBox2.Location = New System.Drawing.Point(199, 174)
        Me.CustomComboBox2.Name = "CustomComboBox2"
        Me.CustomComboBox2.Size = New System.Drawing.Size(145, 20)
        Me.CustomComboBox2.TabIndex = 146
        '
        'btnNew_Seal
        '
        Me.btnNew_Seal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnNew_Seal.DisabledImage = CType(resources.GetObject("btnNew_Seal.DisabledImage"), System.Drawing.Image)
        Me.btnNew_Seal.HoverImage = CType(resources.GetObject("btnNew_Seal.HoverImage"), System.Drawing.Image)
        Me.btnNew_Seal.Location = New System.Drawing.Point(409, 21)
        Me.btnNew_Seal.Name = "btnNew_Seal"
        Me.btnNew_Seal.NormalImage = CType(resources.GetObject("btnNew_Seal.NormalImage"), System.Drawing.Image)
        Me.btnNew_Seal.PressedImage = CType(resources.GetObject("btnNew_Seal.PressedImage"), System.Drawing.Image)
        Me.btnNew_Seal.ShowFocusRect = False
        Me.btnNew_Seal.Size = New System.Drawing.Size(68, 27)
        Me.btnNew_Seal.TabIndex = 0
        Me.btnNew_Seal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbSealType
        '
        Me.cmbSealType.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbSealType.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbSealType.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbSealType.ColorChange = True
        Me.cmbSealType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSealType.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbSealType.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.cmbSealType.FormattingEnabled = True
        Me.cmbSealType.Location = New System.Drawing.Point(199, 151)
        Me.cmbSealType.Name = "cmbSealType"
        Me.cmbSealType.Size = New System.Drawing.Size(145, 25)
        Me.cmbSealType.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DimGray
        Me.Label4.Location = New System.Drawing.Point(32, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 24)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "シール分類"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(133, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(35, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(21, 17)
        Me.Label1.TabIndex = 139
        Me.Label1.Text = "●"
        '
        'txtNameKana_Seal
        '
        Me.txtNameKana_Seal.AllowBlank = True
        Me.txtNameKana_Seal.BorderColor = System.Drawing.Color.DarkGray
        Me.txtNameKana_Seal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameKana_Seal.ColorChange = True
        Me.txtNameKana_Seal.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtNameKana_Seal.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtNameKana_Seal.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtNameKana_Seal.Location = New System.Drawing.Point(199, 108)
        Me.txtNameKana_Seal.MaxLength = 100
        Me.txtNameKana_Seal.Name = "txtNameKana_Seal"
        Me.txtNameKana_Seal.NumberOnly = False
        Me.txtNameKana_Seal.Size = New System.Drawing.Size(275, 24)
        Me.txtNameKana_Seal.TabIndex = 6
        Me.txtNameKana_Seal.Tag2 = Nothing
        '
        'txtName_Seal
        '
        Me.txtName_Seal.AllowBlank = True
        Me.txtName_Seal.BorderColor = System.Drawing.Color.DarkGray
        Me.txtName_Seal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName_Seal.ColorChange = True
        Me.txtName_Seal.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName_Seal.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtName_Seal.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtName_Seal.Location = New System.Drawing.Point(199, 85)
        Me.txtName_Seal.MaxLength = 50
        Me.txtName_Seal.Name = "txtName_Seal"
        Me.txtName_Seal.NumberOnly = False
        Me.txtName_Seal.Size = New System.Drawing.Size(275, 24)
        Me.txtName_Seal.TabIndex = 4
        Me.txtName_Seal.Tag2 = Nothing
        '
        'txtMemo2_Seal
        '
        Me.txtMemo2_Seal.AllowBlank = True
        Me.txtMemo2_Seal.BorderColor = System.Drawing.Color.DarkGray
        Me.txtMemo2_Seal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMemo2_Seal.ColorChange = True
        Me.txtMemo2_Seal.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMemo2_Seal.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtMemo2_Seal.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtMemo2_Seal.Location = New System.Drawing.Point(199, 216)
        Me.txtMemo2_Seal.MaxLength = 50
        Me.txtMemo2_Seal.Name = "txtMemo2_Seal"
        Me.txtMemo2_Seal.NumberOnly = False
        Me.txtMemo2_Seal.Size = New System.Drawing.Size(361, 24)
        Me.txtMemo2_Seal.TabIndex = 12
        Me.txtMemo2_Seal.Tag2 = Nothing
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label9.Location = New System.Drawing.Point(32, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 24)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "な　ま　え　 /　名　称"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.DimGray
        Me.Label10.Location = New System.Drawing.Point(32, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(168, 24)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "ふりがな "
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(32, 216)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(168, 24)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "備考2 "
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(32, 193)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(168, 24)
        Me.Label25.TabIndex = 9
        Me.Label25.Text = "備考1 "
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lsvSeal
        '
        Me.lsvSeal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvSeal.CurrentCursor = 0
        Me.lsvSeal.ListViewCurrentColumn = Nothing
        Me.lsvSeal.ListViewItemTag = 0
        Me.lsvSeal.Location = New System.Drawing.Point(22, 57)
        Me.lsvSeal.Name = "lsvSeal"
        Me.lsvSeal.SelectedRecord_ID = 0
        Me.lsvSeal.SelectWithoutControl = False
        Me.lsvSeal.Size = New System.Drawing.Size(268, 671)
        Me.lsvSeal.TabIndex = 2
        Me.lsvSeal.UseCompatibleStateImageBehavior = False
        '
        'pnlModeImage_Seal
        '
        Me.pnlModeImage_Seal.BackgroundImage = My.Resources.Resources._new
        Me.pnlModeImage_Seal.Location = New System.Drawing.Point(335, 28)
        Me.pnlModeImage_Seal.Name = "pnlModeImage_Seal"
        Me.pnlModeImage_Seal.Size = New System.Drawing.Size(25, 28)
        Me.pnlModeImage_Seal.TabIndex = 138
        '
        'lblSealMode
        '
        Me.lblSealMode.BackColor = System.Drawing.Color.Transparent
        Me.lblSealMode.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSealMode.ForeColor = System.Drawing.Color.Black
        Me.lblSealMode.Location = New System.Drawing.Point(363, 34)
        Me.lblSealMode.Name = "lblSealMode"
        Me.lblSealMode.Size = New System.Drawing.Size(157, 20)
        Me.lblSealMode.TabIndex = 137
        Me.lblSealMode.Text = " 名前シールの追加"
        Me.lblSealMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSealTopLeft
        '
        Me.lblSealTopLeft.BackColor = System.Drawing.Color.Transparent
        Me.lblSealTopLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblSealTopLeft.Name = "lblSealTopLeft"
        Me.lblSealTopLeft.Size = New System.Drawing.Size(1, 1)
        Me.lblSealTopLeft.TabIndex = 140
        '
        'lblSealHeaderBack
        '
        Me.lblSealHeaderBack.BackColor = System.Drawing.Color.Transparent
        Me.lblSealHeaderBack.Location = New System.Drawing.Point(294, 1)
        Me.lblSealHeaderBack.Name = "lblSealHeaderBack"
        Me.lblSealHeaderBack.Size = New System.Drawing.Size(695, 100)
        Me.lblSealHeaderBack.TabIndex = 140
        '
        'btnSeal
        '
        Me.btnSeal.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSeal.DisabledImage = My.Resources.Resources.btnTabSeal_n
        Me.btnSeal.HoverImage = My.Resources.Resources.btnTabSeal_h
        Me.btnSeal.Location = New System.Drawing.Point(446, 49)
        Me.btnSeal.Name = "btnSeal"
        Me.btnSeal.NormalImage = My.Resources.Resources.btnTabSeal_n
        Me.btnSeal.PressedImage = My.Resources.Resources.btnTabSeal_d
        Me.btnSeal.ShowFocusRect = False
        Me.btnSeal.Size = New System.Drawing.Size(300, 36)
        Me.btnSeal.TabIndex = 77
        Me.btnSeal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddress
        '
        Me.btnAddress.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnAddress.DisabledImage = My.Resources.Resources.btnTabAddress_n
        Me.btnAddress.HoverImage = My.Resources.Resources.btnTabAddress_h
        Me.btnAddress.Location = New System.Drawing.Point(138, 49)
        Me.btnAddress.Name = "btnAddress"
        Me.btnAddress.NormalImage = My.Resources.Resources.btnTabAddress_n
        Me.btnAddress.PressedImage = My.Resources.Resources.btnTabAddress_d
        Me.btnAddress.ShowFocusRect = False
        Me.btnAddress.Size = New System.Drawing.Size(300, 36)
        Me.btnAddress.TabIndex = 76
        Me.btnAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTest1
        '
        Me.btnTest1.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnTest1.Location = New System.Drawing.Point(1016, 1)
        Me.btnTest1.Name = "btnTest1"
        Me.btnTest1.Size = New System.Drawing.Size(48, 20)
        Me.btnTest1.TabIndex = 70
        Me.btnTest1.Text = "テスト"
        Me.btnTest1.UseVisualStyleBackColor = True
        '
        'pnlMaster
        '
        Me.pnlMaster.Location = New System.Drawing.Point(130, 45)
        Me.pnlMaster.Name = "pnlMaster"
        Me.pnlMaster.Size = New System.Drawing.Size(1004, 794)
        Me.pnlMaster.TabIndex = 80
        '
        'pnlMasterBack
        '
        Me.pnlMasterBack.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMasterBack.Location = New System.Drawing.Point(130, 45)
        Me.pnlMasterBack.Name = "pnlMasterBack"
        Me.pnlMasterBack.Size = New System.Drawing.Size(1004, 800)
        Me.pnlMasterBack.TabIndex = 81
        '
        'frmMember
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1160, 882)
        Me.Controls.Add(Me.hscrMaster)
        Me.Controls.Add(Me.vscrMaster)
        Me.Controls.Add(Me.pnlAddress)
        Me.Controls.Add(Me.btnSeal)
        Me.Controls.Add(Me.btnAddress)
        Me.Controls.Add(Me.btnTest1)
        Me.Controls.Add(Me.pnlMaster)
        Me.Controls.Add(Me.pnlMasterBack)
        Me.Controls.Add(Me.pnlSeal)
        Me.DoubleBuffered = True
        Me.Name = "frmMember"
        Me.Text = "frmMember"
        Me.pnlAddress.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlMemberType.ResumeLayout(False)
        Me.pnlMemberType.PerformLayout()
        Me.pnlSeal.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
