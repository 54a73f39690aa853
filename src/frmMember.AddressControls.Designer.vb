Partial Class frmMember
    Inherits LabelPrintType12WithMember.frmChild

    Friend WithEvents txtPostCD1_01 As ComTextBox.CustomTextBox
    Friend WithEvents btnSearchPostCode1 As System.Windows.Forms.Button
    Friend WithEvents txtAdd1_02 As ComTextBox.CustomTextBox
    Friend WithEvents txtName As ComTextBox.CustomTextBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtNameKana As ComTextBox.CustomTextBox
    Friend WithEvents txtAdd1_01 As ComTextBox.CustomTextBox
    Friend WithEvents txtMail2 As ComTextBox.CustomTextBox
    Friend WithEvents txtTel1 As ComTextBox.CustomTextBox
    Friend WithEvents txtMail4 As ComTextBox.CustomTextBox
    Friend WithEvents txtMail3 As ComTextBox.CustomTextBox
    Friend WithEvents dtpBD As CustomDateTimePicker.CustomDateTimePicker
    Friend WithEvents txtMemo1 As ComTextBox.CustomTextBox
    Friend WithEvents dtpMemorialDay As CustomDateTimePicker.CustomDateTimePicker
    Friend WithEvents lblExample As System.Windows.Forms.Label
    Friend WithEvents cmbTelType3 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbTelType2 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbTelType4 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbTelType1 As CustomComboBox.CustomComboBox
    Friend WithEvents txtYuubin1 As ComTextBox.CustomTextBox
    Friend WithEvents txtPostCD1_02 As ComTextBox.CustomTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtYuubin2 As ComTextBox.CustomTextBox
    Friend WithEvents txtPostCD2_02 As ComTextBox.CustomTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtAdd2_01 As ComTextBox.CustomTextBox
    Friend WithEvents txtPostCD2_01 As ComTextBox.CustomTextBox
    Friend WithEvents btnSearchPostCode2 As System.Windows.Forms.Button
    Friend WithEvents txtAdd2_02 As ComTextBox.CustomTextBox
    Friend WithEvents txtMail1 As ComTextBox.CustomTextBox
    Friend WithEvents txtTel4 As ComTextBox.CustomTextBox
    Friend WithEvents txtTel3 As ComTextBox.CustomTextBox
    Friend WithEvents txtTel2 As ComTextBox.CustomTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CustomComboBox9 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbMailType4 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbMailType3 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbMailType2 As CustomComboBox.CustomComboBox
    Friend WithEvents cmbMailType1 As CustomComboBox.CustomComboBox
    Friend WithEvents txtMemo2 As ComTextBox.CustomTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CustomComboBox10 As CustomComboBox.CustomComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
End Class
