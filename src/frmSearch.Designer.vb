<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Me.btnSearch = New CustomImageButton.CustomImageButton()
        Me.btnReset = New CustomImageButton.CustomImageButton()
        Me.btnSelect = New CustomImageButton.CustomImageButton()
        Me.lsvDefault = New System.Windows.Forms.ListView()
        Me.lsvResult = New System.Windows.Forms.ListView()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.pnlSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.BackColor = System.Drawing.Color.White
        Me.pnlSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearch.Controls.Add(Me.btnSearch)
        Me.pnlSearch.Controls.Add(Me.btnReset)
        Me.pnlSearch.Controls.Add(Me.btnSelect)
        Me.pnlSearch.Location = New System.Drawing.Point(9, 11)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(415, 36)
        Me.pnlSearch.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.DisabledImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSearch2_i
        Me.btnSearch.HoverImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSearch2_h
        Me.btnSearch.Location = New System.Drawing.Point(200, 5)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.NormalImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSearch2_n
        Me.btnSearch.PressedImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSearch2_d
        Me.btnSearch.ShowFocusRect = False
        Me.btnSearch.Size = New System.Drawing.Size(64, 23)
        Me.btnSearch.TabIndex = 1
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnReset
        '
        Me.btnReset.DisabledImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_i
        Me.btnReset.HoverImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_h
        Me.btnReset.Location = New System.Drawing.Point(271, 5)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.NormalImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_n
        Me.btnReset.PressedImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnReset_d
        Me.btnReset.ShowFocusRect = False
        Me.btnReset.Size = New System.Drawing.Size(64, 23)
        Me.btnReset.TabIndex = 2
        Me.btnReset.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelect
        '
        Me.btnSelect.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSelect.DisabledImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_i
        Me.btnSelect.HoverImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_h
        Me.btnSelect.Location = New System.Drawing.Point(342, 5)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.NormalImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_n
        Me.btnSelect.PressedImage = Global.LabelPrintType12WithMember.My.Resources.Resources.btnSelect2_d
        Me.btnSelect.ShowFocusRect = False
        Me.btnSelect.Size = New System.Drawing.Size(64, 23)
        Me.btnSelect.TabIndex = 3
        Me.btnSelect.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lsvDefault
        '
        Me.lsvDefault.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvDefault.FullRowSelect = True
        Me.lsvDefault.HideSelection = False
        Me.lsvDefault.Location = New System.Drawing.Point(9, 55)
        Me.lsvDefault.Name = "lsvDefault"
        Me.lsvDefault.Size = New System.Drawing.Size(415, 200)
        Me.lsvDefault.TabIndex = 4
        Me.lsvDefault.UseCompatibleStateImageBehavior = False
        Me.lsvDefault.View = System.Windows.Forms.View.Details
        '
        'lsvResult
        '
        Me.lsvResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lsvResult.FullRowSelect = True
        Me.lsvResult.HideSelection = False
        Me.lsvResult.Location = New System.Drawing.Point(9, 55)
        Me.lsvResult.Name = "lsvResult"
        Me.lsvResult.Size = New System.Drawing.Size(415, 200)
        Me.lsvResult.TabIndex = 5
        Me.lsvResult.UseCompatibleStateImageBehavior = False
        Me.lsvResult.View = System.Windows.Forms.View.Details
        Me.lsvResult.Visible = False
        '
        'lblCount
        '
        Me.lblCount.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCount.AutoSize = True
        Me.lblCount.Location = New System.Drawing.Point(9, 261)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(84, 15)
        Me.lblCount.TabIndex = 6
        Me.lblCount.Text = "表示件数： 0件"
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(431, 283)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.lsvResult)
        Me.Controls.Add(Me.lsvDefault)
        Me.Controls.Add(Me.pnlSearch)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "検索"
        Me.pnlSearch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSearch As CustomImageButton.CustomImageButton
    Friend WithEvents btnReset As CustomImageButton.CustomImageButton
    Friend WithEvents btnSelect As CustomImageButton.CustomImageButton
End Class
