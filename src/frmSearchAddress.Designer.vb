<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchAddress
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.btnSelect1 = New CustomImageButton.CustomImageButton()
        Me.btnReset1 = New CustomImageButton.CustomImageButton()
        Me.cmbCity = New CustomComboBox.CustomComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbPrefecture = New CustomComboBox.CustomComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lsvResult = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.BackColor = System.Drawing.Color.White
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.btnSelect1)
        Me.pnlSearch.Controls.Add(Me.btnReset1)
        Me.pnlSearch.Controls.Add(Me.cmbCity)
        Me.pnlSearch.Controls.Add(Me.Label2)
        Me.pnlSearch.Controls.Add(Me.cmbPrefecture)
        Me.pnlSearch.Controls.Add(Me.Label1)
        Me.pnlSearch.Font = New System.Drawing.Font("Meiryo UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlSearch.Location = New System.Drawing.Point(9, 11)
        Me.pnlSearch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(415, 94)
        Me.pnlSearch.TabIndex = 0
        '
        'btnSelect1
        '
        Me.btnSelect1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect1.DisabledImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_i
        Me.btnSelect1.HoverImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_h
        Me.btnSelect1.Location = New System.Drawing.Point(342, 7)
        Me.btnSelect1.Name = "btnSelect1"
        Me.btnSelect1.NormalImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_n
        Me.btnSelect1.PressedImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_d
        Me.btnSelect1.ShowFocusRect = False
        Me.btnSelect1.Size = New System.Drawing.Size(64, 23)
        Me.btnSelect1.TabIndex = 15
        Me.btnSelect1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReset1
        '
        Me.btnReset1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnReset1.DisabledImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_i
        Me.btnReset1.HoverImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_h
        Me.btnReset1.Location = New System.Drawing.Point(272, 7)
        Me.btnReset1.Name = "btnReset1"
        Me.btnReset1.NormalImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_n
        Me.btnReset1.PressedImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_d
        Me.btnReset1.ShowFocusRect = False
        Me.btnReset1.Size = New System.Drawing.Size(64, 23)
        Me.btnReset1.TabIndex = 14
        Me.btnReset1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmbCity
        '
        Me.cmbCity.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbCity.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbCity.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbCity.ColorChange = True
        Me.cmbCity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCity.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbCity.FormattingEnabled = True
        Me.cmbCity.Location = New System.Drawing.Point(90, 60)
        Me.cmbCity.MaxDropDownItems = 10
        Me.cmbCity.Name = "cmbCity"
        Me.cmbCity.Size = New System.Drawing.Size(121, 22)
        Me.cmbCity.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "市区町村："
        '
        'cmbPrefecture
        '
        Me.cmbPrefecture.BorderColor = System.Drawing.Color.DarkGray
        Me.cmbPrefecture.ButtonColor = System.Drawing.SystemColors.Control
        Me.cmbPrefecture.ButtonForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbPrefecture.ColorChange = True
        Me.cmbPrefecture.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPrefecture.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmbPrefecture.FormattingEnabled = True
        Me.cmbPrefecture.Location = New System.Drawing.Point(90, 39)
        Me.cmbPrefecture.MaxDropDownItems = 10
        Me.cmbPrefecture.Name = "cmbPrefecture"
        Me.cmbPrefecture.Size = New System.Drawing.Size(121, 22)
        Me.cmbPrefecture.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 14)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "都道府県："
        '
        'lsvResult
        '
        Me.lsvResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvResult.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lsvResult.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.Location = New System.Drawing.Point(9, 111)
        Me.lsvResult.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lsvResult.MultiSelect = False
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(415, 286)
        Me.lsvResult.TabIndex = 1
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "郵便番号"
        Me.ColumnHeader1.Width = 80
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "町域"
        Me.ColumnHeader2.Width = 300
        '
        'frmSearchAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(431, 407)
        Me.Controls.Add(Me.lsvResult)
        Me.Controls.Add(Me.pnlSearch)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchAddress"
        Me.Text = "住所検索"
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents lsvResult As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbCity As CustomComboBox.CustomComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbPrefecture As CustomComboBox.CustomComboBox
    Friend WithEvents btnSelect1 As CustomImageButton.CustomImageButton
    Friend WithEvents btnReset1 As CustomImageButton.CustomImageButton
End Class
