Partial Class frmLabelPrint
    Inherits LabelPrintType12WithMember.frmChild

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLabelPrint))
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.btnModeGoods = New CustomImageButton.CustomImageButton()
        Me.btnModeAddress = New CustomImageButton.CustomImageButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnSampleScaleDownS = New System.Windows.Forms.Button()
        Me.btnSampleScaleUpS = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.pnlSampleX = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.alcSample = New LabelPrintType12WithMember.AddressLabelControl()
        Me.pnlSampleScale = New System.Windows.Forms.Panel()
        Me.lblSampleScale = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSampleScaleChange = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnSampleScaleUp = New CustomImageButton.CustomImageButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnSampleScaleDown = New CustomImageButton.CustomImageButton()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblSampleScaleBar = New System.Windows.Forms.Label()
        Me.txtPostCode = New ComTextBox.CustomTextBox()
        Me.txtAddress1 = New ComTextBox.CustomTextBox()
        Me.btnSearchPostCode = New System.Windows.Forms.Button()
        Me.lblBigImageSub = New System.Windows.Forms.Label()
        Me.lblBigImage = New System.Windows.Forms.Label()
        Me.btnEnd = New CustomImageButton.CustomImageButton()
        Me.btnPrevious = New CustomImageButton.CustomImageButton()
        Me.btnNext = New CustomImageButton.CustomImageButton()
        Me.btnFirst = New CustomImageButton.CustomImageButton()
        Me.txtName1 = New ComTextBox.CustomTextBox()
        Me.txtName2 = New ComTextBox.CustomTextBox()
        Me.lblPersonNm = New System.Windows.Forms.Label()
        Me.txtAddress2 = New ComTextBox.CustomTextBox()
        Me.btnMainDelete = New CustomImageButton.CustomImageButton()
        Me.btnMainRegister = New CustomImageButton.CustomImageButton()
        Me.btnMainNew = New CustomImageButton.CustomImageButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnTargetSelected = New CustomImageButton.CustomImageButton()
        Me.btnTargetReplace = New CustomImageButton.CustomImageButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblSheetType = New System.Windows.Forms.Label()
        Me.btnPageLast = New CustomImageButton.CustomImageButton()
        Me.btnPageNext = New CustomImageButton.CustomImageButton()
        Me.btnPageFirst = New CustomImageButton.CustomImageButton()
        Me.btnPagePrevious = New CustomImageButton.CustomImageButton()
        Me.lblPageCount = New System.Windows.Forms.Label()
        Me.alcLabel07 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.btnPageNew = New CustomImageButton.CustomImageButton()
        Me.btnTargetClear1 = New CustomImageButton.CustomImageButton()
        Me.btnTargetClear = New CustomImageButton.CustomImageButton()
        Me.alcLabel06 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel03 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel04 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel10 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel05 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel11 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel02 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel09 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel01 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.lblSheetName = New System.Windows.Forms.Label()
        Me.alcLabel08 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.alcLabel12 = New LabelPrintType12WithMember.AddressLabelControl()
        Me.lblGoodsAllCount = New System.Windows.Forms.Label()
        Me.lsvMemberAll = New CustomListView.CustomListView()
        Me.lsvGoodsAll = New CustomListView.CustomListView()
        Me.btnDeselectAll = New CustomImageButton.CustomImageButton()
        Me.btnSelectAll = New CustomImageButton.CustomImageButton()
        Me.btnMainSearch = New CustomImageButton.CustomImageButton()
        Me.lblMemberAllCountName = New System.Windows.Forms.Label()
        Me.lblMemberAllCount = New System.Windows.Forms.Label()
        Me.pnFont = New System.Windows.Forms.Panel()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.chkChangeDirection = New System.Windows.Forms.CheckBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.lblAlignRight = New System.Windows.Forms.Label()
        Me.lblAlignRight_Select = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblAlignCenter = New System.Windows.Forms.Label()
        Me.lblAlignCenter_Select = New System.Windows.Forms.Label()
        Me.pnlAlign = New System.Windows.Forms.Panel()
        Me.lblAlignLeft = New System.Windows.Forms.Label()
        Me.lblAlignLeft_Select = New System.Windows.Forms.Label()
        Me.cmbFontSize = New CustomComboBox.CustomComboBox()
        Me.lblForeColor = New System.Windows.Forms.Label()
        Me.lblForeColorFrame = New System.Windows.Forms.Label()
        Me.cmbFontName = New CustomComboBox.CustomComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.chkNormalArrange = New System.Windows.Forms.CheckBox()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.chkShowHyphenInPostCode = New System.Windows.Forms.CheckBox()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.chkSpaceName = New System.Windows.Forms.CheckBox()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.chkSpacePostfix = New System.Windows.Forms.CheckBox()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.btnSaveTargets = New CustomImageButton.CustomImageButton()
        Me.btnLoadTargets = New CustomImageButton.CustomImageButton()
        Me.btnPreview = New CustomImageButton.CustomImageButton()
        Me.btnPrint = New CustomImageButton.CustomImageButton()
        Me.hscrBase = New System.Windows.Forms.HScrollBar()
        Me.vscrBase = New System.Windows.Forms.VScrollBar()
        Me.pnlBaseBack = New System.Windows.Forms.Panel()
        Me.pnlBase = New System.Windows.Forms.Panel()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlSampleX.SuspendLayout()
        Me.pnlSampleScale.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnFont.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnlAlign.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDocument1
        '
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'btnModeGoods
        '
        Me.btnModeGoods.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnModeGoods.DisabledImage = My.Resources.Resources.btnTabNameSeal_n
        Me.btnModeGoods.HoverImage = My.Resources.Resources.btnTabNameSeal_h
        Me.btnModeGoods.Location = New System.Drawing.Point(446, 49)
        Me.btnModeGoods.Name = "btnModeGoods"
        Me.btnModeGoods.NormalImage = My.Resources.Resources.btnTabNameSeal_n
        Me.btnModeGoods.PressedImage = My.Resources.Resources.btnTabNameSeal_d
        Me.btnModeGoods.ShowFocusRect = False
        Me.btnModeGoods.Size = New System.Drawing.Size(300, 36)
        Me.btnModeGoods.TabIndex = 164
        Me.btnModeGoods.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnModeAddress
        '
        Me.btnModeAddress.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnModeAddress.DisabledImage = My.Resources.Resources.btnTabLabel_n
        Me.btnModeAddress.HoverImage = My.Resources.Resources.btnTabLabel_h
        Me.btnModeAddress.Location = New System.Drawing.Point(138, 49)
        Me.btnModeAddress.Name = "btnModeAddress"
        Me.btnModeAddress.NormalImage = My.Resources.Resources.btnTabLabel_n
        Me.btnModeAddress.PressedImage = My.Resources.Resources.btnTabLabel_d
        Me.btnModeAddress.ShowFocusRect = False
        Me.btnModeAddress.Size = New System.Drawing.Size(300, 36)
        Me.btnModeAddress.TabIndex = 163
        Me.btnModeAddress.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackgroundImage = My.Resources.Resources.back001
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.pnFont)
        Me.Panel3.Location = New System.Drawing.Point(138, 83)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(995, 763)
        Me.Panel3.TabIndex = 170
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackgroundImage = My.Resources.Resources.back001_bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 760)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(995, 3)
        Me.Panel4.TabIndex = 171
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel5.BackgroundImage = My.Resources.Resources.back005
        Me.Panel5.Controls.Add(Me.btnSampleScaleDownS)
        Me.Panel5.Controls.Add(Me.btnSampleScaleUpS)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.pnlSampleX)
        Me.Panel5.Controls.Add(Me.pnlSampleScale)
        Me.Panel5.Controls.Add(Me.Label7)
        Me.Panel5.Controls.Add(Me.lblSampleScaleChange)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.btnSampleScaleUp)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.btnSampleScaleDown)
        Me.Panel5.Controls.Add(Me.lblName)
        Me.Panel5.Controls.Add(Me.lblSampleScaleBar)
        Me.Panel5.Controls.Add(Me.txtPostCode)
        Me.Panel5.Controls.Add(Me.txtAddress1)
        Me.Panel5.Controls.Add(Me.btnSearchPostCode)
        Me.Panel5.Controls.Add(Me.lblBigImageSub)
        Me.Panel5.Controls.Add(Me.lblBigImage)
        Me.Panel5.Controls.Add(Me.btnEnd)
        Me.Panel5.Controls.Add(Me.btnPrevious)
        Me.Panel5.Controls.Add(Me.btnNext)
        Me.Panel5.Controls.Add(Me.btnFirst)
        Me.Panel5.Controls.Add(Me.txtName1)
        Me.Panel5.Controls.Add(Me.txtName2)
        Me.Panel5.Controls.Add(Me.lblPersonNm)
        Me.Panel5.Controls.Add(Me.txtAddress2)
        Me.Panel5.Controls.Add(Me.btnMainDelete)
        Me.Panel5.Controls.Add(Me.btnMainRegister)
        Me.Panel5.Controls.Add(Me.btnMainNew)
        Me.Panel5.Location = New System.Drawing.Point(25, 51)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(945, 210)
        Me.Panel5.TabIndex = 17
        '
        'btnSampleScaleDownS
        '
        Me.btnSampleScaleDownS.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSampleScaleDownS.Location = New System.Drawing.Point(555, 142)
        Me.btnSampleScaleDownS.Name = "btnSampleScaleDownS"
        Me.btnSampleScaleDownS.Size = New System.Drawing.Size(19, 19)
        Me.btnSampleScaleDownS.TabIndex = 173
        Me.btnSampleScaleDownS.Text = "-"
        Me.btnSampleScaleDownS.UseVisualStyleBackColor = True
        '
        'btnSampleScaleUpS
        '
        Me.btnSampleScaleUpS.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSampleScaleUpS.Location = New System.Drawing.Point(555, 33)
        Me.btnSampleScaleUpS.Name = "btnSampleScaleUpS"
        Me.btnSampleScaleUpS.Size = New System.Drawing.Size(19, 19)
        Me.btnSampleScaleUpS.TabIndex = 172
        Me.btnSampleScaleUpS.Text = "+"
        Me.btnSampleScaleUpS.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label9.Location = New System.Drawing.Point(16, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(123, 24)
        Me.Label9.TabIndex = 171
        Me.Label9.Text = "名前 ２行目 "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSampleX
        '
        Me.pnlSampleX.BackColor = System.Drawing.Color.Gray
        Me.pnlSampleX.Controls.Add(Me.Label1)
        Me.pnlSampleX.Controls.Add(Me.Label2)
        Me.pnlSampleX.Controls.Add(Me.Label3)
        Me.pnlSampleX.Controls.Add(Me.Label4)
        Me.pnlSampleX.Controls.Add(Me.alcSample)
        Me.pnlSampleX.Location = New System.Drawing.Point(596, 32)
        Me.pnlSampleX.Name = "pnlSampleX"
        Me.pnlSampleX.Size = New System.Drawing.Size(330, 165)
        Me.pnlSampleX.TabIndex = 167
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(329, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1, 165)
        Me.Label1.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1, 165)
        Me.Label2.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 164)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(330, 1)
        Me.Label3.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(330, 1)
        Me.Label4.TabIndex = 10
        '
        'alcSample
        '
        Me.alcSample.BackColor = System.Drawing.Color.White
        Me.alcSample.BorderColor = System.Drawing.Color.Silver
        Me.alcSample.gAddress1 = ""
        Me.alcSample.gAddress2 = ""
        Me.alcSample.gAntiAlias = False
        Me.alcSample.gBaseFontSize = 4.0!
        Me.alcSample.gBaseHeight = 42.3!
        Me.alcSample.gBaseLeftMargin = 5.0!
        Me.alcSample.gBaseLineSpace = "2"
        Me.alcSample.gBaseTopMargin = 4.0!
        Me.alcSample.gBaseWidth = 86.4!
        Me.alcSample.gDefaultFontSize = 12.0!
        Me.alcSample.gFontName = "ＭＳ 明朝"
        Me.alcSample.gName1 = ""
        Me.alcSample.gName2 = ""
        Me.alcSample.gNormalArrange = True
        Me.alcSample.gPostCode = ""
        Me.alcSample.gRotate90D = False
        Me.alcSample.gShowHyphenInPostCode = False
        Me.alcSample.gSpaceName = False
        Me.alcSample.gSpacePostfix = False
        Me.alcSample.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcSample.gStringColor = System.Drawing.Color.Black
        Me.alcSample.Location = New System.Drawing.Point(0, 0)
        Me.alcSample.MarginColor = System.Drawing.Color.Transparent
        Me.alcSample.Name = "alcSample"
        Me.alcSample.Size = New System.Drawing.Size(330, 165)
        Me.alcSample.TabIndex = 1
        Me.alcSample.Text = "AddressLabelControl1"
        '
        'pnlSampleScale
        '
        Me.pnlSampleScale.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSampleScale.Controls.Add(Me.lblSampleScale)
        Me.pnlSampleScale.Location = New System.Drawing.Point(543, 166)
        Me.pnlSampleScale.Name = "pnlSampleScale"
        Me.pnlSampleScale.Size = New System.Drawing.Size(45, 25)
        Me.pnlSampleScale.TabIndex = 8
        '
        'lblSampleScale
        '
        Me.lblSampleScale.BackColor = System.Drawing.Color.White
        Me.lblSampleScale.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleScale.Location = New System.Drawing.Point(1, 1)
        Me.lblSampleScale.Name = "lblSampleScale"
        Me.lblSampleScale.Size = New System.Drawing.Size(43, 23)
        Me.lblSampleScale.TabIndex = 7
        Me.lblSampleScale.Text = "100%"
        Me.lblSampleScale.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label7.Location = New System.Drawing.Point(16, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(123, 24)
        Me.Label7.TabIndex = 170
        Me.Label7.Text = "名前 １行目 "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSampleScaleChange
        '
        Me.lblSampleScaleChange.BackColor = System.Drawing.Color.LightGray
        Me.lblSampleScaleChange.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSampleScaleChange.Location = New System.Drawing.Point(555, 92)
        Me.lblSampleScaleChange.Name = "lblSampleScaleChange"
        Me.lblSampleScaleChange.Size = New System.Drawing.Size(20, 10)
        Me.lblSampleScaleChange.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label6.Location = New System.Drawing.Point(16, 125)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(123, 24)
        Me.Label6.TabIndex = 169
        Me.Label6.Text = "住所 ２行目 "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSampleScaleUp
        '
        Me.btnSampleScaleUp.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSampleScaleUp.DisabledImage = Nothing
        Me.btnSampleScaleUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSampleScaleUp.ForeColor = System.Drawing.Color.Black
        Me.btnSampleScaleUp.HoverImage = Nothing
        Me.btnSampleScaleUp.Location = New System.Drawing.Point(555, 37)
        Me.btnSampleScaleUp.Name = "btnSampleScaleUp"
        Me.btnSampleScaleUp.NormalImage = Nothing
        Me.btnSampleScaleUp.PressedImage = Nothing
        Me.btnSampleScaleUp.ShowFocusRect = False
        Me.btnSampleScaleUp.Size = New System.Drawing.Size(20, 14)
        Me.btnSampleScaleUp.TabIndex = 5
        Me.btnSampleScaleUp.Text = " ＋ "
        Me.btnSampleScaleUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label5.Location = New System.Drawing.Point(16, 102)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(123, 24)
        Me.Label5.TabIndex = 168
        Me.Label5.Text = "住所 １行目 "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSampleScaleDown
        '
        Me.btnSampleScaleDown.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSampleScaleDown.DisabledImage = Nothing
        Me.btnSampleScaleDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSampleScaleDown.ForeColor = System.Drawing.Color.Black
        Me.btnSampleScaleDown.HoverImage = Nothing
        Me.btnSampleScaleDown.Location = New System.Drawing.Point(555, 143)
        Me.btnSampleScaleDown.Name = "btnSampleScaleDown"
        Me.btnSampleScaleDown.NormalImage = Nothing
        Me.btnSampleScaleDown.PressedImage = Nothing
        Me.btnSampleScaleDown.ShowFocusRect = False
        Me.btnSampleScaleDown.Size = New System.Drawing.Size(20, 14)
        Me.btnSampleScaleDown.TabIndex = 4
        Me.btnSampleScaleDown.Text = " － "
        Me.btnSampleScaleDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.DimGray
        Me.lblName.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblName.Location = New System.Drawing.Point(16, 79)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(123, 24)
        Me.lblName.TabIndex = 167
        Me.lblName.Text = "郵 便 番 号  "
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSampleScaleBar
        '
        Me.lblSampleScaleBar.BackColor = System.Drawing.Color.LightGray
        Me.lblSampleScaleBar.Location = New System.Drawing.Point(561, 53)
        Me.lblSampleScaleBar.Name = "lblSampleScaleBar"
        Me.lblSampleScaleBar.Size = New System.Drawing.Size(7, 88)
        Me.lblSampleScaleBar.TabIndex = 2
        '
        'txtPostCode
        '
        Me.txtPostCode.AllowBlank = True
        Me.txtPostCode.BorderColor = System.Drawing.Color.Silver
        Me.txtPostCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPostCode.ColorChange = True
        Me.txtPostCode.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPostCode.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtPostCode.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtPostCode.Location = New System.Drawing.Point(138, 79)
        Me.txtPostCode.MaxLength = 7
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.NumberOnly = False
        Me.txtPostCode.Size = New System.Drawing.Size(101, 24)
        Me.txtPostCode.TabIndex = 10
        Me.txtPostCode.Tag2 = Nothing
        '
        'txtAddress1
        '
        Me.txtAddress1.AllowBlank = True
        Me.txtAddress1.BorderColor = System.Drawing.Color.Silver
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress1.ColorChange = True
        Me.txtAddress1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAddress1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtAddress1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAddress1.Location = New System.Drawing.Point(138, 102)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.NumberOnly = False
        Me.txtAddress1.Size = New System.Drawing.Size(348, 24)
        Me.txtAddress1.TabIndex = 1
        Me.txtAddress1.Tag2 = Nothing
        '
        'btnSearchPostCode
        '
        Me.btnSearchPostCode.BackgroundImage = My.Resources.Resources.btnSubSearch
        Me.btnSearchPostCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearchPostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnSearchPostCode.Location = New System.Drawing.Point(238, 78)
        Me.btnSearchPostCode.Name = "btnSearchPostCode"
        Me.btnSearchPostCode.Size = New System.Drawing.Size(25, 26)
        Me.btnSearchPostCode.TabIndex = 156
        Me.btnSearchPostCode.UseVisualStyleBackColor = True
        '
        'lblBigImageSub
        '
        Me.lblBigImageSub.AutoSize = True
        Me.lblBigImageSub.BackColor = System.Drawing.Color.White
        Me.lblBigImageSub.Location = New System.Drawing.Point(683, 15)
        Me.lblBigImageSub.Name = "lblBigImageSub"
        Me.lblBigImageSub.Size = New System.Drawing.Size(245, 12)
        Me.lblBigImageSub.TabIndex = 155
        Me.lblBigImageSub.Text = "（実際のレイアウトは印刷プレビューで確認できます）"
        Me.lblBigImageSub.Visible = False
        '
        'lblBigImage
        '
        Me.lblBigImage.BackColor = System.Drawing.Color.White
        Me.lblBigImage.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBigImage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBigImage.Location = New System.Drawing.Point(595, 9)
        Me.lblBigImage.Name = "lblBigImage"
        Me.lblBigImage.Size = New System.Drawing.Size(89, 19)
        Me.lblBigImage.TabIndex = 154
        Me.lblBigImage.Text = "仕上がりイメージ"
        Me.lblBigImage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEnd
        '
        Me.btnEnd.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnEnd.DisabledImage = My.Resources.Resources.btnEnd_i
        Me.btnEnd.HoverImage = My.Resources.Resources.btnEnd_h
        Me.btnEnd.Location = New System.Drawing.Point(109, 59)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.NormalImage = My.Resources.Resources.btnEnd_n
        Me.btnEnd.PressedImage = My.Resources.Resources.btnEnd_d
        Me.btnEnd.ShowFocusRect = False
        Me.btnEnd.Size = New System.Drawing.Size(30, 20)
        Me.btnEnd.TabIndex = 142
        Me.btnEnd.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrevious
        '
        Me.btnPrevious.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPrevious.DisabledImage = My.Resources.Resources.btnPrev_i
        Me.btnPrevious.HoverImage = My.Resources.Resources.btnPrev_h
        Me.btnPrevious.Location = New System.Drawing.Point(47, 59)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.NormalImage = My.Resources.Resources.btnPrev_n
        Me.btnPrevious.PressedImage = My.Resources.Resources.btnPrev_d
        Me.btnPrevious.ShowFocusRect = False
        Me.btnPrevious.Size = New System.Drawing.Size(30, 20)
        Me.btnPrevious.TabIndex = 143
        Me.btnPrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNext
        '
        Me.btnNext.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnNext.DisabledImage = My.Resources.Resources.btnNext_i
        Me.btnNext.HoverImage = My.Resources.Resources.btnNext_h
        Me.btnNext.Location = New System.Drawing.Point(78, 59)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.NormalImage = My.Resources.Resources.btnNext_n
        Me.btnNext.PressedImage = My.Resources.Resources.btnNext_d
        Me.btnNext.ShowFocusRect = False
        Me.btnNext.Size = New System.Drawing.Size(30, 20)
        Me.btnNext.TabIndex = 141
        Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnFirst
        '
        Me.btnFirst.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnFirst.DisabledImage = My.Resources.Resources.btnFirst_i
        Me.btnFirst.HoverImage = My.Resources.Resources.btnFirst_h
        Me.btnFirst.Location = New System.Drawing.Point(16, 59)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.NormalImage = My.Resources.Resources.btnFirst_n
        Me.btnFirst.PressedImage = My.Resources.Resources.btnFirst_d
        Me.btnFirst.ShowFocusRect = False
        Me.btnFirst.Size = New System.Drawing.Size(30, 20)
        Me.btnFirst.TabIndex = 144
        Me.btnFirst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName1
        '
        Me.txtName1.AllowBlank = True
        Me.txtName1.BorderColor = System.Drawing.Color.Silver
        Me.txtName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName1.ColorChange = True
        Me.txtName1.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName1.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtName1.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtName1.Location = New System.Drawing.Point(138, 148)
        Me.txtName1.MaxLength = 50
        Me.txtName1.Name = "txtName1"
        Me.txtName1.NumberOnly = False
        Me.txtName1.Size = New System.Drawing.Size(348, 24)
        Me.txtName1.TabIndex = 3
        Me.txtName1.Tag2 = Nothing
        '
        'txtName2
        '
        Me.txtName2.AllowBlank = True
        Me.txtName2.BorderColor = System.Drawing.Color.Silver
        Me.txtName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName2.ColorChange = True
        Me.txtName2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtName2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtName2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtName2.Location = New System.Drawing.Point(138, 171)
        Me.txtName2.MaxLength = 50
        Me.txtName2.Name = "txtName2"
        Me.txtName2.NumberOnly = False
        Me.txtName2.Size = New System.Drawing.Size(348, 24)
        Me.txtName2.TabIndex = 4
        Me.txtName2.Tag2 = Nothing
        '
        'lblPersonNm
        '
        Me.lblPersonNm.AutoSize = True
        Me.lblPersonNm.BackColor = System.Drawing.Color.White
        Me.lblPersonNm.Font = New System.Drawing.Font("Meiryo UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPersonNm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPersonNm.Location = New System.Drawing.Point(144, 59)
        Me.lblPersonNm.Name = "lblPersonNm"
        Me.lblPersonNm.Size = New System.Drawing.Size(69, 17)
        Me.lblPersonNm.TabIndex = 145
        Me.lblPersonNm.Text = "山田　太郎"
        '
        'txtAddress2
        '
        Me.txtAddress2.AllowBlank = True
        Me.txtAddress2.BorderColor = System.Drawing.Color.Silver
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress2.ColorChange = True
        Me.txtAddress2.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAddress2.Font = New System.Drawing.Font("Meiryo UI", 9.75!)
        Me.txtAddress2.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.txtAddress2.Location = New System.Drawing.Point(138, 125)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.NumberOnly = False
        Me.txtAddress2.Size = New System.Drawing.Size(348, 24)
        Me.txtAddress2.TabIndex = 2
        Me.txtAddress2.Tag2 = Nothing
        '
        'btnMainDelete
        '
        Me.btnMainDelete.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMainDelete.DisabledImage = My.Resources.Resources.btnDefault_i
        Me.btnMainDelete.HoverImage = My.Resources.Resources.btnDefault_h
        Me.btnMainDelete.Location = New System.Drawing.Point(110, 16)
        Me.btnMainDelete.Name = "btnMainDelete"
        Me.btnMainDelete.NormalImage = My.Resources.Resources.btnDefault_n
        Me.btnMainDelete.PressedImage = My.Resources.Resources.btnDefault_d
        Me.btnMainDelete.ShowFocusRect = False
        Me.btnMainDelete.Size = New System.Drawing.Size(117, 27)
        Me.btnMainDelete.TabIndex = 139
        Me.btnMainDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMainRegister
        '
        Me.btnMainRegister.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMainRegister.DisabledImage = My.Resources.Resources.btnFinish_i
        Me.btnMainRegister.HoverImage = My.Resources.Resources.btnFinish_h
        Me.btnMainRegister.Location = New System.Drawing.Point(227, 16)
        Me.btnMainRegister.Name = "btnMainRegister"
        Me.btnMainRegister.NormalImage = My.Resources.Resources.btnFinish_n
        Me.btnMainRegister.PressedImage = My.Resources.Resources.btnFinish_d
        Me.btnMainRegister.ShowFocusRect = False
        Me.btnMainRegister.Size = New System.Drawing.Size(68, 27)
        Me.btnMainRegister.TabIndex = 138
        Me.btnMainRegister.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMainNew
        '
        Me.btnMainNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMainNew.DisabledImage = My.Resources.Resources.btnMake_i
        Me.btnMainNew.HoverImage = My.Resources.Resources.btnMake_h
        Me.btnMainNew.Location = New System.Drawing.Point(17, 16)
        Me.btnMainNew.Name = "btnMainNew"
        Me.btnMainNew.NormalImage = My.Resources.Resources.btnMake_n
        Me.btnMainNew.PressedImage = My.Resources.Resources.btnMake_d
        Me.btnMainNew.ShowFocusRect = False
        Me.btnMainNew.Size = New System.Drawing.Size(93, 27)
        Me.btnMainNew.TabIndex = 137
        Me.btnMainNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.btnTargetSelected)
        Me.Panel1.Controls.Add(Me.btnTargetReplace)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.lblGoodsAllCount)
        Me.Panel1.Controls.Add(Me.lsvMemberAll)
        Me.Panel1.Controls.Add(Me.lsvGoodsAll)
        Me.Panel1.Controls.Add(Me.btnDeselectAll)
        Me.Panel1.Controls.Add(Me.btnSelectAll)
        Me.Panel1.Controls.Add(Me.btnMainSearch)
        Me.Panel1.Controls.Add(Me.lblMemberAllCountName)
        Me.Panel1.Controls.Add(Me.lblMemberAllCount)
        Me.Panel1.Location = New System.Drawing.Point(6, 233)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(985, 528)
        Me.Panel1.TabIndex = 0
        '
        'btnTargetSelected
        '
        Me.btnTargetSelected.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnTargetSelected.DisabledImage = My.Resources.Resources.btnAdd_i
        Me.btnTargetSelected.HoverImage = My.Resources.Resources.btnAdd_h
        Me.btnTargetSelected.Location = New System.Drawing.Point(551, 175)
        Me.btnTargetSelected.Name = "btnTargetSelected"
        Me.btnTargetSelected.NormalImage = My.Resources.Resources.btnAdd_n
        Me.btnTargetSelected.PressedImage = My.Resources.Resources.btnAdd_d
        Me.btnTargetSelected.ShowFocusRect = False
        Me.btnTargetSelected.Size = New System.Drawing.Size(57, 40)
        Me.btnTargetSelected.TabIndex = 156
        Me.btnTargetSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTargetReplace
        '
        Me.btnTargetReplace.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnTargetReplace.DisabledImage = My.Resources.Resources.btnChange_i
        Me.btnTargetReplace.HoverImage = My.Resources.Resources.btnChange_h
        Me.btnTargetReplace.Location = New System.Drawing.Point(551, 317)
        Me.btnTargetReplace.Name = "btnTargetReplace"
        Me.btnTargetReplace.NormalImage = My.Resources.Resources.btnChange_n
        Me.btnTargetReplace.PressedImage = My.Resources.Resources.btnChange_d
        Me.btnTargetReplace.ShowFocusRect = False
        Me.btnTargetReplace.Size = New System.Drawing.Size(57, 40)
        Me.btnTargetReplace.TabIndex = 157
        Me.btnTargetReplace.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.lblSheetType)
        Me.Panel2.Controls.Add(Me.btnPageLast)
        Me.Panel2.Controls.Add(Me.btnPageNext)
        Me.Panel2.Controls.Add(Me.btnPageFirst)
        Me.Panel2.Controls.Add(Me.btnPagePrevious)
        Me.Panel2.Controls.Add(Me.lblPageCount)
        Me.Panel2.Controls.Add(Me.alcLabel07)
        Me.Panel2.Controls.Add(Me.btnPageNew)
        Me.Panel2.Controls.Add(Me.btnTargetClear1)
        Me.Panel2.Controls.Add(Me.btnTargetClear)
        Me.Panel2.Controls.Add(Me.alcLabel06)
        Me.Panel2.Controls.Add(Me.alcLabel03)
        Me.Panel2.Controls.Add(Me.alcLabel04)
        Me.Panel2.Controls.Add(Me.alcLabel10)
        Me.Panel2.Controls.Add(Me.alcLabel05)
        Me.Panel2.Controls.Add(Me.alcLabel11)
        Me.Panel2.Controls.Add(Me.alcLabel02)
        Me.Panel2.Controls.Add(Me.alcLabel09)
        Me.Panel2.Controls.Add(Me.alcLabel01)
        Me.Panel2.Controls.Add(Me.lblSheetName)
        Me.Panel2.Controls.Add(Me.alcLabel08)
        Me.Panel2.Controls.Add(Me.alcLabel12)
        Me.Panel2.Location = New System.Drawing.Point(609, 15)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(369, 512)
        Me.Panel2.TabIndex = 135
        '
        'lblSheetType
        '
        Me.lblSheetType.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetType.Font = New System.Drawing.Font("Meiryo UI", 7.0!)
        Me.lblSheetType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSheetType.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSheetType.Location = New System.Drawing.Point(7, 21)
        Me.lblSheetType.Name = "lblSheetType"
        Me.lblSheetType.Size = New System.Drawing.Size(213, 18)
        Me.lblSheetType.TabIndex = 154
        Me.lblSheetType.Text = "【カスタム】"
        Me.lblSheetType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnPageLast
        '
        Me.btnPageLast.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPageLast.DisabledImage = My.Resources.Resources.btnEnd_i
        Me.btnPageLast.HoverImage = My.Resources.Resources.btnEnd_h
        Me.btnPageLast.Location = New System.Drawing.Point(248, 463)
        Me.btnPageLast.Name = "btnPageLast"
        Me.btnPageLast.NormalImage = My.Resources.Resources.btnEnd_n
        Me.btnPageLast.PressedImage = My.Resources.Resources.btnEnd_d
        Me.btnPageLast.ShowFocusRect = False
        Me.btnPageLast.Size = New System.Drawing.Size(30, 20)
        Me.btnPageLast.TabIndex = 142
        Me.btnPageLast.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPageNext
        '
        Me.btnPageNext.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPageNext.DisabledImage = My.Resources.Resources.btnNext_i
        Me.btnPageNext.HoverImage = My.Resources.Resources.btnNext_h
        Me.btnPageNext.Location = New System.Drawing.Point(217, 463)
        Me.btnPageNext.Name = "btnPageNext"
        Me.btnPageNext.NormalImage = My.Resources.Resources.btnNext_n
        Me.btnPageNext.PressedImage = CType(resources.GetObject("btnPageNext.PressedImage"), System.Drawing.Image)
        Me.btnPageNext.ShowFocusRect = False
        Me.btnPageNext.Size = New System.Drawing.Size(30, 20)
        Me.btnPageNext.TabIndex = 141
        Me.btnPageNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPageFirst
        '
        Me.btnPageFirst.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPageFirst.DisabledImage = My.Resources.Resources.btnFirst_i
        Me.btnPageFirst.HoverImage = My.Resources.Resources.btnFirst_h
        Me.btnPageFirst.Location = New System.Drawing.Point(62, 463)
        Me.btnPageFirst.Name = "btnPageFirst"
        Me.btnPageFirst.NormalImage = My.Resources.Resources.btnFirst_n
        Me.btnPageFirst.PressedImage = My.Resources.Resources.btnFirst_d
        Me.btnPageFirst.ShowFocusRect = False
        Me.btnPageFirst.Size = New System.Drawing.Size(30, 20)
        Me.btnPageFirst.TabIndex = 144
        Me.btnPageFirst.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPagePrevious
        '
        Me.btnPagePrevious.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPagePrevious.DisabledImage = My.Resources.Resources.btnPrev_i
        Me.btnPagePrevious.HoverImage = My.Resources.Resources.btnPrev_h
        Me.btnPagePrevious.Location = New System.Drawing.Point(93, 463)
        Me.btnPagePrevious.Name = "btnPagePrevious"
        Me.btnPagePrevious.NormalImage = My.Resources.Resources.btnPrev_n
        Me.btnPagePrevious.PressedImage = My.Resources.Resources.btnPrev_d
        Me.btnPagePrevious.ShowFocusRect = False
        Me.btnPagePrevious.Size = New System.Drawing.Size(30, 20)
        Me.btnPagePrevious.TabIndex = 143
        Me.btnPagePrevious.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPageCount
        '
        Me.lblPageCount.BackColor = System.Drawing.Color.Transparent
        Me.lblPageCount.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageCount.Location = New System.Drawing.Point(115, 462)
        Me.lblPageCount.Name = "lblPageCount"
        Me.lblPageCount.Size = New System.Drawing.Size(110, 22)
        Me.lblPageCount.TabIndex = 6
        Me.lblPageCount.Text = "1 / 1 Page"
        Me.lblPageCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'alcLabel07
        '
        Me.alcLabel07.BackColor = System.Drawing.Color.White
        Me.alcLabel07.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel07.gAddress1 = ""
        Me.alcLabel07.gAddress2 = ""
        Me.alcLabel07.gAntiAlias = False
        Me.alcLabel07.gBaseFontSize = 4.0!
        Me.alcLabel07.gBaseHeight = 42.3!
        Me.alcLabel07.gBaseLeftMargin = 5.0!
        Me.alcLabel07.gBaseLineSpace = "2"
        Me.alcLabel07.gBaseTopMargin = 4.0!
        Me.alcLabel07.gBaseWidth = 86.4!
        Me.alcLabel07.gDefaultFontSize = 12.0!
        Me.alcLabel07.gFontName = "ＭＳ 明朝"
        Me.alcLabel07.gName1 = ""
        Me.alcLabel07.gName2 = ""
        Me.alcLabel07.gNormalArrange = True
        Me.alcLabel07.gPostCode = ""
        Me.alcLabel07.gRotate90D = False
        Me.alcLabel07.gShowHyphenInPostCode = False
        Me.alcLabel07.gSpaceName = False
        Me.alcLabel07.gSpacePostfix = False
        Me.alcLabel07.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel07.gStringColor = System.Drawing.Color.Black
        Me.alcLabel07.Location = New System.Drawing.Point(182, 52)
        Me.alcLabel07.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel07.Name = "alcLabel07"
        Me.alcLabel07.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel07.TabIndex = 7
        Me.alcLabel07.Text = "AddressLabelControl1"
        Me.alcLabel07.Visible = False
        '
        'btnPageNew
        '
        Me.btnPageNew.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPageNew.DisabledImage = My.Resources.Resources.btnPageAdd_i
        Me.btnPageNew.HoverImage = My.Resources.Resources.btnPageAdd_h
        Me.btnPageNew.Location = New System.Drawing.Point(291, 463)
        Me.btnPageNew.Name = "btnPageNew"
        Me.btnPageNew.NormalImage = My.Resources.Resources.btnPageAdd_n
        Me.btnPageNew.PressedImage = My.Resources.Resources.btnPageAdd_d
        Me.btnPageNew.ShowFocusRect = False
        Me.btnPageNew.Size = New System.Drawing.Size(64, 24)
        Me.btnPageNew.TabIndex = 153
        Me.btnPageNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTargetClear1
        '
        Me.btnTargetClear1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnTargetClear1.DisabledImage = My.Resources.Resources.btnOneClear_i
        Me.btnTargetClear1.HoverImage = My.Resources.Resources.btnOneClear_h
        Me.btnTargetClear1.Location = New System.Drawing.Point(291, 28)
        Me.btnTargetClear1.Name = "btnTargetClear1"
        Me.btnTargetClear1.NormalImage = My.Resources.Resources.btnOneClear_n
        Me.btnTargetClear1.PressedImage = My.Resources.Resources.btnOneClear_d
        Me.btnTargetClear1.ShowFocusRect = False
        Me.btnTargetClear1.Size = New System.Drawing.Size(64, 24)
        Me.btnTargetClear1.TabIndex = 147
        Me.btnTargetClear1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTargetClear
        '
        Me.btnTargetClear.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnTargetClear.DisabledImage = My.Resources.Resources.btnAllClear_i
        Me.btnTargetClear.HoverImage = My.Resources.Resources.btnAllClear_h
        Me.btnTargetClear.Location = New System.Drawing.Point(226, 28)
        Me.btnTargetClear.Name = "btnTargetClear"
        Me.btnTargetClear.NormalImage = My.Resources.Resources.btnAllClear_n
        Me.btnTargetClear.PressedImage = My.Resources.Resources.btnAllClear_d
        Me.btnTargetClear.ShowFocusRect = False
        Me.btnTargetClear.Size = New System.Drawing.Size(64, 24)
        Me.btnTargetClear.TabIndex = 146
        Me.btnTargetClear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'alcLabel06
        '
        Me.alcLabel06.BackColor = System.Drawing.Color.White
        Me.alcLabel06.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel06.gAddress1 = ""
        Me.alcLabel06.gAddress2 = ""
        Me.alcLabel06.gAntiAlias = False
        Me.alcLabel06.gBaseFontSize = 4.0!
        Me.alcLabel06.gBaseHeight = 42.3!
        Me.alcLabel06.gBaseLeftMargin = 5.0!
        Me.alcLabel06.gBaseLineSpace = "2"
        Me.alcLabel06.gBaseTopMargin = 4.0!
        Me.alcLabel06.gBaseWidth = 86.4!
        Me.alcLabel06.gDefaultFontSize = 12.0!
        Me.alcLabel06.gFontName = "ＭＳ 明朝"
        Me.alcLabel06.gName1 = ""
        Me.alcLabel06.gName2 = ""
        Me.alcLabel06.gNormalArrange = False
        Me.alcLabel06.gPostCode = ""
        Me.alcLabel06.gRotate90D = False
        Me.alcLabel06.gShowHyphenInPostCode = False
        Me.alcLabel06.gSpaceName = False
        Me.alcLabel06.gSpacePostfix = False
        Me.alcLabel06.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel06.gStringColor = System.Drawing.Color.Black
        Me.alcLabel06.Location = New System.Drawing.Point(10, 406)
        Me.alcLabel06.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel06.Name = "alcLabel06"
        Me.alcLabel06.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel06.TabIndex = 1
        Me.alcLabel06.Text = "AddressLabelControl1"
        Me.alcLabel06.Visible = False
        '
        'alcLabel03
        '
        Me.alcLabel03.BackColor = System.Drawing.Color.White
        Me.alcLabel03.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel03.gAddress1 = ""
        Me.alcLabel03.gAddress2 = ""
        Me.alcLabel03.gAntiAlias = False
        Me.alcLabel03.gBaseFontSize = 4.0!
        Me.alcLabel03.gBaseHeight = 42.3!
        Me.alcLabel03.gBaseLeftMargin = 5.0!
        Me.alcLabel03.gBaseLineSpace = "2"
        Me.alcLabel03.gBaseTopMargin = 4.0!
        Me.alcLabel03.gBaseWidth = 86.4!
        Me.alcLabel03.gDefaultFontSize = 12.0!
        Me.alcLabel03.gFontName = "ＭＳ 明朝"
        Me.alcLabel03.gName1 = ""
        Me.alcLabel03.gName2 = ""
        Me.alcLabel03.gNormalArrange = True
        Me.alcLabel03.gPostCode = ""
        Me.alcLabel03.gRotate90D = False
        Me.alcLabel03.gShowHyphenInPostCode = False
        Me.alcLabel03.gSpaceName = False
        Me.alcLabel03.gSpacePostfix = False
        Me.alcLabel03.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel03.gStringColor = System.Drawing.Color.Black
        Me.alcLabel03.Location = New System.Drawing.Point(10, 194)
        Me.alcLabel03.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel03.Name = "alcLabel03"
        Me.alcLabel03.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel03.TabIndex = 1
        Me.alcLabel03.Text = "AddressLabelControl1"
        Me.alcLabel03.Visible = False
        '
        'alcLabel04
        '
        Me.alcLabel04.BackColor = System.Drawing.Color.White
        Me.alcLabel04.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel04.gAddress1 = ""
        Me.alcLabel04.gAddress2 = ""
        Me.alcLabel04.gAntiAlias = False
        Me.alcLabel04.gBaseFontSize = 4.0!
        Me.alcLabel04.gBaseHeight = 42.3!
        Me.alcLabel04.gBaseLeftMargin = 5.0!
        Me.alcLabel04.gBaseLineSpace = "2"
        Me.alcLabel04.gBaseTopMargin = 4.0!
        Me.alcLabel04.gBaseWidth = 86.4!
        Me.alcLabel04.gDefaultFontSize = 12.0!
        Me.alcLabel04.gFontName = "ＭＳ 明朝"
        Me.alcLabel04.gName1 = ""
        Me.alcLabel04.gName2 = ""
        Me.alcLabel04.gNormalArrange = True
        Me.alcLabel04.gPostCode = ""
        Me.alcLabel04.gRotate90D = False
        Me.alcLabel04.gShowHyphenInPostCode = False
        Me.alcLabel04.gSpaceName = False
        Me.alcLabel04.gSpacePostfix = False
        Me.alcLabel04.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel04.gStringColor = System.Drawing.Color.Black
        Me.alcLabel04.Location = New System.Drawing.Point(10, 265)
        Me.alcLabel04.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel04.Name = "alcLabel04"
        Me.alcLabel04.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel04.TabIndex = 1
        Me.alcLabel04.Text = "AddressLabelControl1"
        Me.alcLabel04.Visible = False
        '
        'alcLabel10
        '
        Me.alcLabel10.BackColor = System.Drawing.Color.White
        Me.alcLabel10.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel10.gAddress1 = ""
        Me.alcLabel10.gAddress2 = ""
        Me.alcLabel10.gAntiAlias = False
        Me.alcLabel10.gBaseFontSize = 4.0!
        Me.alcLabel10.gBaseHeight = 42.3!
        Me.alcLabel10.gBaseLeftMargin = 5.0!
        Me.alcLabel10.gBaseLineSpace = "2"
        Me.alcLabel10.gBaseTopMargin = 4.0!
        Me.alcLabel10.gBaseWidth = 86.4!
        Me.alcLabel10.gDefaultFontSize = 12.0!
        Me.alcLabel10.gFontName = "ＭＳ 明朝"
        Me.alcLabel10.gName1 = ""
        Me.alcLabel10.gName2 = ""
        Me.alcLabel10.gNormalArrange = True
        Me.alcLabel10.gPostCode = ""
        Me.alcLabel10.gRotate90D = False
        Me.alcLabel10.gShowHyphenInPostCode = False
        Me.alcLabel10.gSpaceName = False
        Me.alcLabel10.gSpacePostfix = False
        Me.alcLabel10.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel10.gStringColor = System.Drawing.Color.Black
        Me.alcLabel10.Location = New System.Drawing.Point(182, 265)
        Me.alcLabel10.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel10.Name = "alcLabel10"
        Me.alcLabel10.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel10.TabIndex = 4
        Me.alcLabel10.Text = "AddressLabelControl1"
        Me.alcLabel10.Visible = False
        '
        'alcLabel05
        '
        Me.alcLabel05.BackColor = System.Drawing.Color.White
        Me.alcLabel05.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel05.gAddress1 = ""
        Me.alcLabel05.gAddress2 = ""
        Me.alcLabel05.gAntiAlias = False
        Me.alcLabel05.gBaseFontSize = 4.0!
        Me.alcLabel05.gBaseHeight = 42.3!
        Me.alcLabel05.gBaseLeftMargin = 5.0!
        Me.alcLabel05.gBaseLineSpace = "2"
        Me.alcLabel05.gBaseTopMargin = 4.0!
        Me.alcLabel05.gBaseWidth = 86.4!
        Me.alcLabel05.gDefaultFontSize = 12.0!
        Me.alcLabel05.gFontName = "ＭＳ 明朝"
        Me.alcLabel05.gName1 = ""
        Me.alcLabel05.gName2 = ""
        Me.alcLabel05.gNormalArrange = True
        Me.alcLabel05.gPostCode = ""
        Me.alcLabel05.gRotate90D = False
        Me.alcLabel05.gShowHyphenInPostCode = False
        Me.alcLabel05.gSpaceName = False
        Me.alcLabel05.gSpacePostfix = False
        Me.alcLabel05.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel05.gStringColor = System.Drawing.Color.Black
        Me.alcLabel05.Location = New System.Drawing.Point(10, 336)
        Me.alcLabel05.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel05.Name = "alcLabel05"
        Me.alcLabel05.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel05.TabIndex = 1
        Me.alcLabel05.Text = "AddressLabelControl1"
        Me.alcLabel05.Visible = False
        '
        'alcLabel11
        '
        Me.alcLabel11.BackColor = System.Drawing.Color.White
        Me.alcLabel11.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel11.gAddress1 = ""
        Me.alcLabel11.gAddress2 = ""
        Me.alcLabel11.gAntiAlias = False
        Me.alcLabel11.gBaseFontSize = 4.0!
        Me.alcLabel11.gBaseHeight = 42.3!
        Me.alcLabel11.gBaseLeftMargin = 5.0!
        Me.alcLabel11.gBaseLineSpace = "2"
        Me.alcLabel11.gBaseTopMargin = 4.0!
        Me.alcLabel11.gBaseWidth = 86.4!
        Me.alcLabel11.gDefaultFontSize = 12.0!
        Me.alcLabel11.gFontName = "ＭＳ 明朝"
        Me.alcLabel11.gName1 = ""
        Me.alcLabel11.gName2 = ""
        Me.alcLabel11.gNormalArrange = True
        Me.alcLabel11.gPostCode = ""
        Me.alcLabel11.gRotate90D = False
        Me.alcLabel11.gShowHyphenInPostCode = False
        Me.alcLabel11.gSpaceName = False
        Me.alcLabel11.gSpacePostfix = False
        Me.alcLabel11.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel11.gStringColor = System.Drawing.Color.Black
        Me.alcLabel11.Location = New System.Drawing.Point(182, 335)
        Me.alcLabel11.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel11.Name = "alcLabel11"
        Me.alcLabel11.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel11.TabIndex = 3
        Me.alcLabel11.Text = "AddressLabelControl1"
        Me.alcLabel11.Visible = False
        '
        'alcLabel02
        '
        Me.alcLabel02.BackColor = System.Drawing.Color.White
        Me.alcLabel02.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel02.gAddress1 = ""
        Me.alcLabel02.gAddress2 = ""
        Me.alcLabel02.gAntiAlias = False
        Me.alcLabel02.gBaseFontSize = 4.0!
        Me.alcLabel02.gBaseHeight = 42.3!
        Me.alcLabel02.gBaseLeftMargin = 5.0!
        Me.alcLabel02.gBaseLineSpace = "2"
        Me.alcLabel02.gBaseTopMargin = 4.0!
        Me.alcLabel02.gBaseWidth = 86.4!
        Me.alcLabel02.gDefaultFontSize = 12.0!
        Me.alcLabel02.gFontName = "ＭＳ 明朝"
        Me.alcLabel02.gName1 = ""
        Me.alcLabel02.gName2 = ""
        Me.alcLabel02.gNormalArrange = True
        Me.alcLabel02.gPostCode = ""
        Me.alcLabel02.gRotate90D = False
        Me.alcLabel02.gShowHyphenInPostCode = False
        Me.alcLabel02.gSpaceName = False
        Me.alcLabel02.gSpacePostfix = False
        Me.alcLabel02.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel02.gStringColor = System.Drawing.Color.Black
        Me.alcLabel02.Location = New System.Drawing.Point(10, 123)
        Me.alcLabel02.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel02.Name = "alcLabel02"
        Me.alcLabel02.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel02.TabIndex = 1
        Me.alcLabel02.Text = "AddressLabelControl1"
        Me.alcLabel02.Visible = False
        '
        'alcLabel09
        '
        Me.alcLabel09.BackColor = System.Drawing.Color.White
        Me.alcLabel09.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel09.gAddress1 = ""
        Me.alcLabel09.gAddress2 = ""
        Me.alcLabel09.gAntiAlias = False
        Me.alcLabel09.gBaseFontSize = 4.0!
        Me.alcLabel09.gBaseHeight = 42.3!
        Me.alcLabel09.gBaseLeftMargin = 5.0!
        Me.alcLabel09.gBaseLineSpace = "2"
        Me.alcLabel09.gBaseTopMargin = 4.0!
        Me.alcLabel09.gBaseWidth = 86.4!
        Me.alcLabel09.gDefaultFontSize = 12.0!
        Me.alcLabel09.gFontName = "ＭＳ 明朝"
        Me.alcLabel09.gName1 = ""
        Me.alcLabel09.gName2 = ""
        Me.alcLabel09.gNormalArrange = True
        Me.alcLabel09.gPostCode = ""
        Me.alcLabel09.gRotate90D = False
        Me.alcLabel09.gShowHyphenInPostCode = False
        Me.alcLabel09.gSpaceName = False
        Me.alcLabel09.gSpacePostfix = False
        Me.alcLabel09.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel09.gStringColor = System.Drawing.Color.Black
        Me.alcLabel09.Location = New System.Drawing.Point(182, 194)
        Me.alcLabel09.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel09.Name = "alcLabel09"
        Me.alcLabel09.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel09.TabIndex = 5
        Me.alcLabel09.Text = "AddressLabelControl1"
        Me.alcLabel09.Visible = False
        '
        'alcLabel01
        '
        Me.alcLabel01.BackColor = System.Drawing.Color.White
        Me.alcLabel01.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel01.gAddress1 = ""
        Me.alcLabel01.gAddress2 = ""
        Me.alcLabel01.gAntiAlias = False
        Me.alcLabel01.gBaseFontSize = 4.0!
        Me.alcLabel01.gBaseHeight = 42.3!
        Me.alcLabel01.gBaseLeftMargin = 5.0!
        Me.alcLabel01.gBaseLineSpace = "2"
        Me.alcLabel01.gBaseTopMargin = 4.0!
        Me.alcLabel01.gBaseWidth = 86.4!
        Me.alcLabel01.gDefaultFontSize = 12.0!
        Me.alcLabel01.gFontName = "ＭＳ 明朝"
        Me.alcLabel01.gName1 = ""
        Me.alcLabel01.gName2 = ""
        Me.alcLabel01.gNormalArrange = True
        Me.alcLabel01.gPostCode = ""
        Me.alcLabel01.gRotate90D = False
        Me.alcLabel01.gShowHyphenInPostCode = False
        Me.alcLabel01.gSpaceName = False
        Me.alcLabel01.gSpacePostfix = False
        Me.alcLabel01.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel01.gStringColor = System.Drawing.Color.Black
        Me.alcLabel01.Location = New System.Drawing.Point(10, 52)
        Me.alcLabel01.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel01.Name = "alcLabel01"
        Me.alcLabel01.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel01.TabIndex = 1
        Me.alcLabel01.Text = "AddressLabelControl1"
        Me.alcLabel01.Visible = False
        '
        'lblSheetName
        '
        Me.lblSheetName.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetName.Font = New System.Drawing.Font("Meiryo UI", 7.0!)
        Me.lblSheetName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSheetName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSheetName.Location = New System.Drawing.Point(7, 35)
        Me.lblSheetName.Name = "lblSheetName"
        Me.lblSheetName.Size = New System.Drawing.Size(343, 18)
        Me.lblSheetName.TabIndex = 6
        Me.lblSheetName.Text = "新規設定01（２×６枚）"
        Me.lblSheetName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'alcLabel08
        '
        Me.alcLabel08.BackColor = System.Drawing.Color.White
        Me.alcLabel08.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel08.gAddress1 = ""
        Me.alcLabel08.gAddress2 = ""
        Me.alcLabel08.gAntiAlias = False
        Me.alcLabel08.gBaseFontSize = 4.0!
        Me.alcLabel08.gBaseHeight = 42.3!
        Me.alcLabel08.gBaseLeftMargin = 5.0!
        Me.alcLabel08.gBaseLineSpace = "2"
        Me.alcLabel08.gBaseTopMargin = 4.0!
        Me.alcLabel08.gBaseWidth = 86.4!
        Me.alcLabel08.gDefaultFontSize = 12.0!
        Me.alcLabel08.gFontName = "ＭＳ 明朝"
        Me.alcLabel08.gName1 = ""
        Me.alcLabel08.gName2 = ""
        Me.alcLabel08.gNormalArrange = True
        Me.alcLabel08.gPostCode = ""
        Me.alcLabel08.gRotate90D = False
        Me.alcLabel08.gShowHyphenInPostCode = False
        Me.alcLabel08.gSpaceName = False
        Me.alcLabel08.gSpacePostfix = False
        Me.alcLabel08.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel08.gStringColor = System.Drawing.Color.Black
        Me.alcLabel08.Location = New System.Drawing.Point(182, 123)
        Me.alcLabel08.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel08.Name = "alcLabel08"
        Me.alcLabel08.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel08.TabIndex = 6
        Me.alcLabel08.Text = "AddressLabelControl10"
        Me.alcLabel08.Visible = False
        '
        'alcLabel12
        '
        Me.alcLabel12.BackColor = System.Drawing.Color.White
        Me.alcLabel12.BorderColor = System.Drawing.Color.Gray
        Me.alcLabel12.gAddress1 = ""
        Me.alcLabel12.gAddress2 = ""
        Me.alcLabel12.gAntiAlias = False
        Me.alcLabel12.gBaseFontSize = 4.0!
        Me.alcLabel12.gBaseHeight = 42.3!
        Me.alcLabel12.gBaseLeftMargin = 5.0!
        Me.alcLabel12.gBaseLineSpace = "2"
        Me.alcLabel12.gBaseTopMargin = 4.0!
        Me.alcLabel12.gBaseWidth = 86.4!
        Me.alcLabel12.gDefaultFontSize = 12.0!
        Me.alcLabel12.gFontName = "ＭＳ 明朝"
        Me.alcLabel12.gName1 = ""
        Me.alcLabel12.gName2 = ""
        Me.alcLabel12.gNormalArrange = False
        Me.alcLabel12.gPostCode = ""
        Me.alcLabel12.gRotate90D = False
        Me.alcLabel12.gShowHyphenInPostCode = False
        Me.alcLabel12.gSpaceName = False
        Me.alcLabel12.gSpacePostfix = False
        Me.alcLabel12.gStringAlign = LabelPrintType12WithMember.AddressLabelControl.AlignTypes.Left
        Me.alcLabel12.gStringColor = System.Drawing.Color.Black
        Me.alcLabel12.Location = New System.Drawing.Point(182, 406)
        Me.alcLabel12.MarginColor = System.Drawing.Color.Transparent
        Me.alcLabel12.Name = "alcLabel12"
        Me.alcLabel12.Size = New System.Drawing.Size(173, 72)
        Me.alcLabel12.TabIndex = 2
        Me.alcLabel12.Text = "AddressLabelControl1"
        Me.alcLabel12.Visible = False
        '
        'lblGoodsAllCount
        '
        Me.lblGoodsAllCount.AutoSize = True
        Me.lblGoodsAllCount.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGoodsAllCount.Location = New System.Drawing.Point(490, 50)
        Me.lblGoodsAllCount.Name = "lblGoodsAllCount"
        Me.lblGoodsAllCount.Size = New System.Drawing.Size(22, 15)
        Me.lblGoodsAllCount.TabIndex = 161
        Me.lblGoodsAllCount.Text = "---"
        '
        'lsvMemberAll
        '
        Me.lsvMemberAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvMemberAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvMemberAll.CurrentCursor = CustomListView.CustomListView.CursorTypes.Control
        Me.lsvMemberAll.HideSelection = False
        Me.lsvMemberAll.ListViewCurrentColumn = Nothing
        Me.lsvMemberAll.ListViewItemTag = 0
        Me.lsvMemberAll.Location = New System.Drawing.Point(22, 68)
        Me.lsvMemberAll.Name = "lsvMemberAll"
        Me.lsvMemberAll.SelectedRecord_ID = 0
        Me.lsvMemberAll.SelectWithoutControl = True
        Me.lsvMemberAll.Size = New System.Drawing.Size(518, 433)
        Me.lsvMemberAll.TabIndex = 0
        Me.lsvMemberAll.UseCompatibleStateImageBehavior = False
        '
        'lsvGoodsAll
        '
        Me.lsvGoodsAll.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lsvGoodsAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lsvGoodsAll.CurrentCursor = CustomListView.CustomListView.CursorTypes.Control
        Me.lsvGoodsAll.FullRowSelect = True
        Me.lsvGoodsAll.HideSelection = False
        Me.lsvGoodsAll.ListViewCurrentColumn = Nothing
        Me.lsvGoodsAll.ListViewItemTag = 0
        Me.lsvGoodsAll.Location = New System.Drawing.Point(22, 68)
        Me.lsvGoodsAll.Name = "lsvGoodsAll"
        Me.lsvGoodsAll.SelectedRecord_ID = 0
        Me.lsvGoodsAll.SelectWithoutControl = True
        Me.lsvGoodsAll.Size = New System.Drawing.Size(518, 433)
        Me.lsvGoodsAll.TabIndex = 160
        Me.lsvGoodsAll.UseCompatibleStateImageBehavior = False
        '
        'btnDeselectAll
        '
        Me.btnDeselectAll.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDeselectAll.DisabledImage = Nothing
        Me.btnDeselectAll.HoverImage = My.Resources.Resources.btnOff_h
        Me.btnDeselectAll.Location = New System.Drawing.Point(148, 44)
        Me.btnDeselectAll.Name = "btnDeselectAll"
        Me.btnDeselectAll.NormalImage = My.Resources.Resources.btnOff_n
        Me.btnDeselectAll.PressedImage = My.Resources.Resources.btnOff_d
        Me.btnDeselectAll.ShowFocusRect = False
        Me.btnDeselectAll.Size = New System.Drawing.Size(64, 24)
        Me.btnDeselectAll.TabIndex = 154
        Me.btnDeselectAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectAll
        '
        Me.btnSelectAll.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelectAll.DisabledImage = Nothing
        Me.btnSelectAll.HoverImage = My.Resources.Resources.btnSelect_h
        Me.btnSelectAll.Location = New System.Drawing.Point(83, 44)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.NormalImage = My.Resources.Resources.btnSelect_n
        Me.btnSelectAll.PressedImage = My.Resources.Resources.btnSelect_d
        Me.btnSelectAll.ShowFocusRect = False
        Me.btnSelectAll.Size = New System.Drawing.Size(64, 24)
        Me.btnSelectAll.TabIndex = 154
        Me.btnSelectAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnMainSearch
        '
        Me.btnMainSearch.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnMainSearch.DisabledImage = Nothing
        Me.btnMainSearch.HoverImage = My.Resources.Resources.btnSearch_h
        Me.btnMainSearch.Location = New System.Drawing.Point(22, 44)
        Me.btnMainSearch.Name = "btnMainSearch"
        Me.btnMainSearch.NormalImage = My.Resources.Resources.btnSearch_n
        Me.btnMainSearch.PressedImage = CType(resources.GetObject("btnMainSearch.PressedImage"), System.Drawing.Image)
        Me.btnMainSearch.ShowFocusRect = False
        Me.btnMainSearch.Size = New System.Drawing.Size(60, 24)
        Me.btnMainSearch.TabIndex = 148
        Me.btnMainSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMemberAllCountName
        '
        Me.lblMemberAllCountName.AutoSize = True
        Me.lblMemberAllCountName.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemberAllCountName.Location = New System.Drawing.Point(517, 50)
        Me.lblMemberAllCountName.Name = "lblMemberAllCountName"
        Me.lblMemberAllCountName.Size = New System.Drawing.Size(19, 15)
        Me.lblMemberAllCountName.TabIndex = 9
        Me.lblMemberAllCountName.Text = "件"
        '
        'lblMemberAllCount
        '
        Me.lblMemberAllCount.AutoSize = True
        Me.lblMemberAllCount.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMemberAllCount.Location = New System.Drawing.Point(486, 50)
        Me.lblMemberAllCount.Name = "lblMemberAllCount"
        Me.lblMemberAllCount.Size = New System.Drawing.Size(22, 15)
        Me.lblMemberAllCount.TabIndex = 5
        Me.lblMemberAllCount.Text = "---"
        Me.lblMemberAllCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnFont
        '
        Me.pnFont.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.pnFont.Controls.Add(Me.Panel17)
        Me.pnFont.Controls.Add(Me.Panel18)
        Me.pnFont.Controls.Add(Me.Panel6)
        Me.pnFont.Controls.Add(Me.Panel8)
        Me.pnFont.Controls.Add(Me.Panel9)
        Me.pnFont.Controls.Add(Me.Panel10)
        Me.pnFont.Controls.Add(Me.Panel11)
        Me.pnFont.Controls.Add(Me.Panel12)
        Me.pnFont.Controls.Add(Me.Panel14)
        Me.pnFont.Controls.Add(Me.Panel15)
        Me.pnFont.Controls.Add(Me.Panel16)
        Me.pnFont.Location = New System.Drawing.Point(22, 17)
        Me.pnFont.Name = "pnFont"
        Me.pnFont.Size = New System.Drawing.Size(953, 30)
        Me.pnFont.TabIndex = 165
        '
        'Panel17
        '
        Me.Panel17.BackgroundImage = My.Resources.Resources.line_h
        Me.Panel17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel17.Location = New System.Drawing.Point(656, 0)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(8, 28)
        Me.Panel17.TabIndex = 29
        '
        'Panel18
        '
        Me.Panel18.BackgroundImage = My.Resources.Resources.line_h
        Me.Panel18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel18.Location = New System.Drawing.Point(804, 0)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(8, 28)
        Me.Panel18.TabIndex = 30
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Panel6.Controls.Add(Me.chkChangeDirection)
        Me.Panel6.Location = New System.Drawing.Point(302, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(110, 28)
        Me.Panel6.TabIndex = 20
        '
        'chkChangeDirection
        '
        Me.chkChangeDirection.AutoSize = True
        Me.chkChangeDirection.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.chkChangeDirection.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkChangeDirection.ForeColor = System.Drawing.Color.Black
        Me.chkChangeDirection.Location = New System.Drawing.Point(5, 6)
        Me.chkChangeDirection.Name = "chkChangeDirection"
        Me.chkChangeDirection.Size = New System.Drawing.Size(101, 18)
        Me.chkChangeDirection.TabIndex = 18
        Me.chkChangeDirection.Text = "印刷方向の変更"
        Me.chkChangeDirection.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(234, Byte), Integer), CType(CType(236, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Panel13)
        Me.Panel8.Controls.Add(Me.Panel7)
        Me.Panel8.Controls.Add(Me.pnlAlign)
        Me.Panel8.Controls.Add(Me.cmbFontSize)
        Me.Panel8.Controls.Add(Me.lblForeColor)
        Me.Panel8.Controls.Add(Me.lblForeColorFrame)
        Me.Panel8.Controls.Add(Me.cmbFontName)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Location = New System.Drawing.Point(1, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(296, 28)
        Me.Panel8.TabIndex = 22
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel13.Controls.Add(Me.lblAlignRight)
        Me.Panel13.Controls.Add(Me.lblAlignRight_Select)
        Me.Panel13.Location = New System.Drawing.Point(268, 3)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(22, 22)
        Me.Panel13.TabIndex = 160
        '
        'lblAlignRight
        '
        Me.lblAlignRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignRight.Image = My.Resources.Resources.align_right
        Me.lblAlignRight.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignRight.Name = "lblAlignRight"
        Me.lblAlignRight.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignRight.TabIndex = 2
        '
        'lblAlignRight_Select
        '
        Me.lblAlignRight_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignRight_Select.Image = My.Resources.Resources.align_right_select
        Me.lblAlignRight_Select.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignRight_Select.Name = "lblAlignRight_Select"
        Me.lblAlignRight_Select.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignRight_Select.TabIndex = 3
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblAlignCenter)
        Me.Panel7.Controls.Add(Me.lblAlignCenter_Select)
        Me.Panel7.Location = New System.Drawing.Point(247, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(22, 22)
        Me.Panel7.TabIndex = 3
        '
        'lblAlignCenter
        '
        Me.lblAlignCenter.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignCenter.Image = My.Resources.Resources.align_center
        Me.lblAlignCenter.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignCenter.Name = "lblAlignCenter"
        Me.lblAlignCenter.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignCenter.TabIndex = 1
        '
        'lblAlignCenter_Select
        '
        Me.lblAlignCenter_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignCenter_Select.Image = My.Resources.Resources.align_center_select
        Me.lblAlignCenter_Select.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignCenter_Select.Name = "lblAlignCenter_Select"
        Me.lblAlignCenter_Select.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignCenter_Select.TabIndex = 2
        '
        'pnlAlign
        '
        Me.pnlAlign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAlign.Controls.Add(Me.lblAlignLeft)
        Me.pnlAlign.Controls.Add(Me.lblAlignLeft_Select)
        Me.pnlAlign.Location = New System.Drawing.Point(226, 3)
        Me.pnlAlign.Name = "pnlAlign"
        Me.pnlAlign.Size = New System.Drawing.Size(22, 22)
        Me.pnlAlign.TabIndex = 1
        '
        'lblAlignLeft
        '
        Me.lblAlignLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignLeft.Image = My.Resources.Resources.align_left
        Me.lblAlignLeft.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignLeft.Name = "lblAlignLeft"
        Me.lblAlignLeft.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignLeft.TabIndex = 0
        '
        'lblAlignLeft_Select
        '
        Me.lblAlignLeft_Select.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlignLeft_Select.Image = My.Resources.Resources.align_left_select
        Me.lblAlignLeft_Select.Location = New System.Drawing.Point(0, 0)
        Me.lblAlignLeft_Select.Name = "lblAlignLeft_Select"
        Me.lblAlignLeft_Select.Size = New System.Drawing.Size(20, 20)
        Me.lblAlignLeft_Select.TabIndex = 1
        '
        'cmbFontSize
        '
        Me.cmbFontSize.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbFontSize.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbFontSize.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFontSize.ColorChange = True
        Me.cmbFontSize.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFontSize.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFontSize.FormattingEnabled = True
        Me.cmbFontSize.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.cmbFontSize.Location = New System.Drawing.Point(145, 3)
        Me.cmbFontSize.MaxDropDownItems = 20
        Me.cmbFontSize.Name = "cmbFontSize"
        Me.cmbFontSize.Size = New System.Drawing.Size(52, 22)
        Me.cmbFontSize.TabIndex = 14
        Me.cmbFontSize.Text = "自動"
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.White
        Me.lblForeColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeColor.Location = New System.Drawing.Point(201, 4)
        Me.lblForeColor.Name = "lblForeColor"
        Me.lblForeColor.Size = New System.Drawing.Size(20, 20)
        Me.lblForeColor.TabIndex = 158
        Me.lblForeColor.Text = "A"
        Me.lblForeColor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblForeColorFrame
        '
        Me.lblForeColorFrame.BackColor = System.Drawing.Color.Black
        Me.lblForeColorFrame.Location = New System.Drawing.Point(200, 3)
        Me.lblForeColorFrame.Name = "lblForeColorFrame"
        Me.lblForeColorFrame.Size = New System.Drawing.Size(22, 22)
        Me.lblForeColorFrame.TabIndex = 159
        '
        'cmbFontName
        '
        Me.cmbFontName.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbFontName.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbFontName.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbFontName.ColorChange = True
        Me.cmbFontName.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbFontName.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbFontName.FormattingEnabled = True
        Me.cmbFontName.Location = New System.Drawing.Point(43, 3)
        Me.cmbFontName.MaxDropDownItems = 20
        Me.cmbFontName.Name = "cmbFontName"
        Me.cmbFontName.Size = New System.Drawing.Size(98, 22)
        Me.cmbFontName.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(5, 6)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 14)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "フォント"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Transparent
        Me.Panel9.Controls.Add(Me.chkNormalArrange)
        Me.Panel9.Location = New System.Drawing.Point(418, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(78, 28)
        Me.Panel9.TabIndex = 21
        '
        'chkNormalArrange
        '
        Me.chkNormalArrange.AutoSize = True
        Me.chkNormalArrange.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkNormalArrange.ForeColor = System.Drawing.Color.Black
        Me.chkNormalArrange.Location = New System.Drawing.Point(5, 6)
        Me.chkNormalArrange.Name = "chkNormalArrange"
        Me.chkNormalArrange.Size = New System.Drawing.Size(70, 18)
        Me.chkNormalArrange.TabIndex = 19
        Me.chkNormalArrange.Text = "均等割付"
        Me.chkNormalArrange.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Transparent
        Me.Panel10.Controls.Add(Me.chkShowHyphenInPostCode)
        Me.Panel10.Location = New System.Drawing.Point(502, 0)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(157, 28)
        Me.Panel10.TabIndex = 22
        '
        'chkShowHyphenInPostCode
        '
        Me.chkShowHyphenInPostCode.AutoSize = True
        Me.chkShowHyphenInPostCode.BackColor = System.Drawing.Color.Transparent
        Me.chkShowHyphenInPostCode.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkShowHyphenInPostCode.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowHyphenInPostCode.Location = New System.Drawing.Point(5, 6)
        Me.chkShowHyphenInPostCode.Name = "chkShowHyphenInPostCode"
        Me.chkShowHyphenInPostCode.Size = New System.Drawing.Size(148, 18)
        Me.chkShowHyphenInPostCode.TabIndex = 4
        Me.chkShowHyphenInPostCode.Text = "郵便番号に  「－」  を表示"
        Me.chkShowHyphenInPostCode.UseVisualStyleBackColor = False
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Transparent
        Me.Panel11.Controls.Add(Me.chkSpaceName)
        Me.Panel11.Location = New System.Drawing.Point(656, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(145, 28)
        Me.Panel11.TabIndex = 23
        '
        'chkSpaceName
        '
        Me.chkSpaceName.AutoSize = True
        Me.chkSpaceName.BackColor = System.Drawing.Color.Transparent
        Me.chkSpaceName.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSpaceName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpaceName.Location = New System.Drawing.Point(14, 6)
        Me.chkSpaceName.Name = "chkSpaceName"
        Me.chkSpaceName.Size = New System.Drawing.Size(137, 18)
        Me.chkSpaceName.TabIndex = 15
        Me.chkSpaceName.Text = "宛名の文字間隔を広げる"
        Me.chkSpaceName.UseVisualStyleBackColor = False
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Transparent
        Me.Panel12.Controls.Add(Me.chkSpacePostfix)
        Me.Panel12.Location = New System.Drawing.Point(807, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(154, 28)
        Me.Panel12.TabIndex = 24
        '
        'chkSpacePostfix
        '
        Me.chkSpacePostfix.AutoSize = True
        Me.chkSpacePostfix.BackColor = System.Drawing.Color.Transparent
        Me.chkSpacePostfix.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSpacePostfix.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSpacePostfix.Location = New System.Drawing.Point(9, 6)
        Me.chkSpacePostfix.Name = "chkSpacePostfix"
        Me.chkSpacePostfix.Size = New System.Drawing.Size(137, 18)
        Me.chkSpacePostfix.TabIndex = 15
        Me.chkSpacePostfix.Text = "御中の文字間隔を広げる"
        Me.chkSpacePostfix.UseVisualStyleBackColor = False
        '
        'Panel14
        '
        Me.Panel14.BackgroundImage = My.Resources.Resources.line_h
        Me.Panel14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel14.Location = New System.Drawing.Point(295, 1)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(8, 28)
        Me.Panel14.TabIndex = 26
        '
        'Panel15
        '
        Me.Panel15.BackgroundImage = My.Resources.Resources.line_h
        Me.Panel15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel15.Location = New System.Drawing.Point(409, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(8, 28)
        Me.Panel15.TabIndex = 27
        '
        'Panel16
        '
        Me.Panel16.BackgroundImage = My.Resources.Resources.line_h
        Me.Panel16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel16.Location = New System.Drawing.Point(493, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(8, 28)
        Me.Panel16.TabIndex = 28
        '
        'btnSaveTargets
        '
        Me.btnSaveTargets.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSaveTargets.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSaveTargets.DisabledImage = My.Resources.Resources.btnFileSave_i
        Me.btnSaveTargets.HoverImage = My.Resources.Resources.btnFileSave_h
        Me.btnSaveTargets.Location = New System.Drawing.Point(990, 36)
        Me.btnSaveTargets.Name = "btnSaveTargets"
        Me.btnSaveTargets.NormalImage = My.Resources.Resources.btnFileSave_n
        Me.btnSaveTargets.PressedImage = My.Resources.Resources.btnFileSave_d
        Me.btnSaveTargets.ShowFocusRect = False
        Me.btnSaveTargets.Size = New System.Drawing.Size(57, 40)
        Me.btnSaveTargets.TabIndex = 169
        Me.btnSaveTargets.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLoadTargets
        '
        Me.btnLoadTargets.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadTargets.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnLoadTargets.DisabledImage = My.Resources.Resources.btnFileLoad_i
        Me.btnLoadTargets.HoverImage = My.Resources.Resources.btnFileLoad_h
        Me.btnLoadTargets.Location = New System.Drawing.Point(1054, 36)
        Me.btnLoadTargets.Name = "btnLoadTargets"
        Me.btnLoadTargets.NormalImage = My.Resources.Resources.btnFileLoad_n
        Me.btnLoadTargets.PressedImage = My.Resources.Resources.btnFileLoad_d
        Me.btnLoadTargets.ShowFocusRect = False
        Me.btnLoadTargets.Size = New System.Drawing.Size(57, 40)
        Me.btnLoadTargets.TabIndex = 168
        Me.btnLoadTargets.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPreview.DisabledImage = My.Resources.Resources.btnPreview_i
        Me.btnPreview.HoverImage = My.Resources.Resources.btnPreview_h
        Me.btnPreview.Location = New System.Drawing.Point(926, 36)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.NormalImage = My.Resources.Resources.btnPreview_n
        Me.btnPreview.PressedImage = My.Resources.Resources.btnPreview_d
        Me.btnPreview.ShowFocusRect = False
        Me.btnPreview.Size = New System.Drawing.Size(57, 40)
        Me.btnPreview.TabIndex = 152
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnPrint.DisabledImage = My.Resources.Resources.btnPrint_i
        Me.btnPrint.HoverImage = My.Resources.Resources.btnPrint_h
        Me.btnPrint.Location = New System.Drawing.Point(862, 36)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.NormalImage = My.Resources.Resources.btnPrint_n
        Me.btnPrint.PressedImage = My.Resources.Resources.btnPrint_d
        Me.btnPrint.ShowFocusRect = False
        Me.btnPrint.Size = New System.Drawing.Size(57, 40)
        Me.btnPrint.TabIndex = 151
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hscrBase
        '
        Me.hscrBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.hscrBase.LargeChange = 27
        Me.hscrBase.Location = New System.Drawing.Point(138, 846)
        Me.hscrBase.Maximum = 26
        Me.hscrBase.Name = "hscrBase"
        Me.hscrBase.Size = New System.Drawing.Size(995, 19)
        Me.hscrBase.TabIndex = 221
        Me.hscrBase.Visible = False
        '
        'vscrBase
        '
        Me.vscrBase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vscrBase.LargeChange = 27
        Me.vscrBase.Location = New System.Drawing.Point(1133, 34)
        Me.vscrBase.Maximum = 26
        Me.vscrBase.Name = "vscrBase"
        Me.vscrBase.Size = New System.Drawing.Size(19, 812)
        Me.vscrBase.TabIndex = 222
        Me.vscrBase.Visible = False
        '
        'pnlBaseBack
        '
        Me.pnlBaseBack.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlBaseBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnlBaseBack.Location = New System.Drawing.Point(138, 34)
        Me.pnlBaseBack.Name = "pnlBaseBack"
        Me.pnlBaseBack.Size = New System.Drawing.Size(995, 812)
        Me.pnlBaseBack.TabIndex = 223
        '
        'pnlBase
        '
        Me.pnlBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.pnlBase.Location = New System.Drawing.Point(138, 34)
        Me.pnlBase.Name = "pnlBase"
        Me.pnlBase.Size = New System.Drawing.Size(995, 812)
        Me.pnlBase.TabIndex = 224
        '
        'frmLabelPrint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1160, 880)
        Me.Controls.Add(Me.hscrBase)
        Me.Controls.Add(Me.vscrBase)
        Me.Controls.Add(Me.btnModeGoods)
        Me.Controls.Add(Me.btnModeAddress)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.btnSaveTargets)
        Me.Controls.Add(Me.btnLoadTargets)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.pnlBase)
        Me.Controls.Add(Me.pnlBaseBack)
        Me.DoubleBuffered = True
        Me.Name = "frmLabelPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "かんたん ラベル印刷 12マス用 with 住所録"
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.pnlSampleX.ResumeLayout(False)
        Me.pnlSampleScale.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.pnFont.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnlAlign.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
