Partial Class frmSetupPaper
    Inherits LabelPrintType12WithMember.frmChild

    Friend WithEvents cmbVerticalCount As CustomComboBox.CustomComboBox
    Friend WithEvents cmbHorizontalCount As CustomComboBox.CustomComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVerticalSpace As ComTextBox.CustomTextBox
    Friend WithEvents txtBottomMargin As ComTextBox.CustomTextBox
    Friend WithEvents txtHorizontalSpace As ComTextBox.CustomTextBox
    Friend WithEvents txtTopMargin As ComTextBox.CustomTextBox
    Friend WithEvents txtRightMargin As ComTextBox.CustomTextBox
    Friend WithEvents txtLeftMargin As ComTextBox.CustomTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtLabelWidth As ComTextBox.CustomTextBox
    Friend WithEvents txtLabelHeight As ComTextBox.CustomTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pctPreview As System.Windows.Forms.PictureBox
    Friend WithEvents trbHorizontalSpace As System.Windows.Forms.TrackBar
    Friend WithEvents trbVerticalSpace As System.Windows.Forms.TrackBar
    Friend WithEvents trbLabelHeight As System.Windows.Forms.TrackBar
    Friend WithEvents trbLabelWidth As System.Windows.Forms.TrackBar
    Friend WithEvents trbBottomMargin As System.Windows.Forms.TrackBar
    Friend WithEvents trbRightMargin As System.Windows.Forms.TrackBar
    Friend WithEvents trbTopMargin As System.Windows.Forms.TrackBar
End Class
