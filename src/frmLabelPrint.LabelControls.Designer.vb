Partial Class frmLabelPrint
    Inherits frmChild

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtName2 As ComTextBox.CustomTextBox
    Friend WithEvents txtName1 As ComTextBox.CustomTextBox
    Friend WithEvents txtAddress2 As ComTextBox.CustomTextBox
    Friend WithEvents txtAddress1 As ComTextBox.CustomTextBox
    Friend WithEvents lsvMemberAll As CustomListView.CustomListView
    Friend WithEvents txtPostCode As ComTextBox.CustomTextBox
    Friend WithEvents alcLabel01 As AddressLabelControl
    Friend WithEvents alcLabel07 As AddressLabelControl
    Friend WithEvents alcLabel12 As AddressLabelControl
    Friend WithEvents alcLabel02 As AddressLabelControl
    Friend WithEvents alcLabel11 As AddressLabelControl
    Friend WithEvents alcLabel03 As AddressLabelControl
    Friend WithEvents alcLabel04 As AddressLabelControl
    Friend WithEvents alcLabel10 As AddressLabelControl
    Friend WithEvents alcLabel05 As AddressLabelControl
    Friend WithEvents alcLabel06 As AddressLabelControl
    Friend WithEvents alcLabel09 As AddressLabelControl
    Friend WithEvents alcLabel08 As AddressLabelControl
    Friend WithEvents lblPageCount As System.Windows.Forms.Label
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents chkShowHyphenInPostCode As System.Windows.Forms.CheckBox
    Friend WithEvents lblMemberAllCount As System.Windows.Forms.Label
    Friend WithEvents lblMemberAllCountName As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbFontName As CustomComboBox.CustomComboBox
    Friend WithEvents chkSpaceName As System.Windows.Forms.CheckBox
    Friend WithEvents chkSpacePostfix As System.Windows.Forms.CheckBox
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblSheetName As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnNext As CustomImageButton.CustomImageButton
    Friend WithEvents btnMainDelete As CustomImageButton.CustomImageButton
    Friend WithEvents btnMainRegister As CustomImageButton.CustomImageButton
    Friend WithEvents btnMainNew As CustomImageButton.CustomImageButton
    Friend WithEvents btnEnd As CustomImageButton.CustomImageButton
    Friend WithEvents btnPrevious As CustomImageButton.CustomImageButton
    Friend WithEvents btnFirst As CustomImageButton.CustomImageButton
    Friend WithEvents btnMainSearch As CustomImageButton.CustomImageButton
    Friend WithEvents btnTargetClear1 As CustomImageButton.CustomImageButton
    Friend WithEvents btnTargetClear As CustomImageButton.CustomImageButton
End Class
