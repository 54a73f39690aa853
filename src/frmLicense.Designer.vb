<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLicense
    Inherits LabelPrintType12WithMember.frmChild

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
        Me.lblLicenseTitle = New System.Windows.Forms.Label
        Me.lblLicenseState = New System.Windows.Forms.Label
        Me.lblLicenseKey = New System.Windows.Forms.Label
        Me.txtLicenseKey = New ComTextBox.CustomTextBox
        Me.btnRegister = New CustomImageButton.CustomImageButton
        Me.lblBackupTitle = New System.Windows.Forms.Label
        Me.btnBackUp = New CustomImageButton.CustomImageButton
        Me.btnRestore = New CustomImageButton.CustomImageButton
        Me.SuspendLayout()
        '
        'lblLicenseTitle
        '
        Me.lblLicenseTitle.AutoSize = True
        Me.lblLicenseTitle.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLicenseTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLicenseTitle.Location = New System.Drawing.Point(160, 40)
        Me.lblLicenseTitle.Name = "lblLicenseTitle"
        Me.lblLicenseTitle.TabIndex = 0
        Me.lblLicenseTitle.Text = "ライセンス"
        '
        'lblLicenseState
        '
        Me.lblLicenseState.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLicenseState.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLicenseState.Location = New System.Drawing.Point(176, 76)
        Me.lblLicenseState.Name = "lblLicenseState"
        Me.lblLicenseState.Size = New System.Drawing.Size(600, 40)
        Me.lblLicenseState.TabIndex = 1
        '
        'lblLicenseKey
        '
        Me.lblLicenseKey.AutoSize = True
        Me.lblLicenseKey.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblLicenseKey.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblLicenseKey.Location = New System.Drawing.Point(176, 128)
        Me.lblLicenseKey.Name = "lblLicenseKey"
        Me.lblLicenseKey.TabIndex = 2
        Me.lblLicenseKey.Text = "ライセンスキー"
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.BorderColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.txtLicenseKey.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLicenseKey.ColorChange = True
        Me.txtLicenseKey.FocusColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtLicenseKey.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseKey.Location = New System.Drawing.Point(276, 125)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(300, 23)
        Me.txtLicenseKey.TabIndex = 3
        Me.txtLicenseKey.Tag2 = Nothing
        '
        'btnRegister
        '
        Me.btnRegister.DisabledImage = My.Resources.Resources.btnApply_i
        Me.btnRegister.HoverImage = My.Resources.Resources.btnApply_h
        Me.btnRegister.Location = New System.Drawing.Point(590, 123)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Text = "登録"
        Me.btnRegister.NormalImage = My.Resources.Resources.btnApply_n
        Me.btnRegister.PressedImage = My.Resources.Resources.btnApply_d
        Me.btnRegister.ShowFocusRect = False
        Me.btnRegister.Size = New System.Drawing.Size(68, 27)
        Me.btnRegister.TabIndex = 4
        '
        'lblBackupTitle
        '
        Me.lblBackupTitle.AutoSize = True
        Me.lblBackupTitle.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblBackupTitle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBackupTitle.Location = New System.Drawing.Point(160, 200)
        Me.lblBackupTitle.Name = "lblBackupTitle"
        Me.lblBackupTitle.TabIndex = 5
        Me.lblBackupTitle.Text = "データのバックアップと復元"
        '
        'btnBackUp
        '
        Me.btnBackUp.HoverImage = My.Resources.Resources.btnBackUp_h
        Me.btnBackUp.Location = New System.Drawing.Point(176, 240)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Text = "バックアップ"
        Me.btnBackUp.NormalImage = My.Resources.Resources.btnBackUp_n
        Me.btnBackUp.PressedImage = My.Resources.Resources.btnBackUp_d
        Me.btnBackUp.ShowFocusRect = False
        Me.btnBackUp.Size = New System.Drawing.Size(160, 27)
        Me.btnBackUp.TabIndex = 6
        '
        'btnRestore
        '
        Me.btnRestore.HoverImage = My.Resources.Resources.btnRestore_h
        Me.btnRestore.Location = New System.Drawing.Point(352, 240)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Text = "復元"
        Me.btnRestore.NormalImage = My.Resources.Resources.btnRestore_n
        Me.btnRestore.PressedImage = My.Resources.Resources.btnRestore_d
        Me.btnRestore.ShowFocusRect = False
        Me.btnRestore.Size = New System.Drawing.Size(160, 27)
        Me.btnRestore.TabIndex = 7
        '
        'frmLicense
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1160, 882)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnBackUp)
        Me.Controls.Add(Me.lblBackupTitle)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.txtLicenseKey)
        Me.Controls.Add(Me.lblLicenseKey)
        Me.Controls.Add(Me.lblLicenseState)
        Me.Controls.Add(Me.lblLicenseTitle)
        Me.Name = "frmLicense"
        Me.Text = "frmLicense"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblLicenseTitle As System.Windows.Forms.Label
    Friend WithEvents lblLicenseState As System.Windows.Forms.Label
    Friend WithEvents lblLicenseKey As System.Windows.Forms.Label
    Friend WithEvents txtLicenseKey As ComTextBox.CustomTextBox
    Friend WithEvents btnRegister As CustomImageButton.CustomImageButton
    Friend WithEvents lblBackupTitle As System.Windows.Forms.Label
    Friend WithEvents btnBackUp As CustomImageButton.CustomImageButton
    Friend WithEvents btnRestore As CustomImageButton.CustomImageButton
End Class
