' Holds the state and designer-built controls of a child form for setting up a paper sheet for
' label printing. Fields keep a database manager, the selected sheet spec and its id, a spec list,
' mode flags, and the sheet layout values, which start at a 210 by 297 paper with a 6 by 2 grid
' before anything is loaded. Dispose frees the designer's component container and then the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetupPaper
    Inherits frmChild

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "PaperSize type"

    Dim mobjDBM As New DBManager
    ''' <summary>
    ''' specId starts at -1 and spec at Nothing, so no sheet spec is selected when the form is
    ''' created.
    ''' </summary>
    Dim specId As Int32 = -1
    Dim spec As SheetSpec = Nothing

    Private typeVaring As mTypeVariable = mTypeVariable.TypeNone
#End Region

    ''' <summary>
    ''' Dotted key strings, one for each layout value: two label counts, four page margins and two
    ''' gaps between labels.
    ''' </summary>
    Dim strHorizontalCountSettingName As String = "labelprint.count.horizontal"
    Dim strVerticalCountSettingName As String = "labelprint.count.vertical"

    Dim strLeftMarginSettingName As String = "labelprint.margin.left"
    Dim strRightMarginSettingName As String = "labelprint.margin.right"
    Dim strTopMarginSettingName As String = "labelprint.margin.top"
    Dim strBottomMarginSettingName As String = "labelprint.margin.bottom"

    Dim strHorizontalSpaceSettingName As String = "labelprint.space.horizontal"
    Dim strVerticalSpaceSettingName As String = "labelprint.space.vertical"

    ''' <summary>
    ''' All of these mode flags start False, so the form opens outside new, editing, confirming and
    ''' validating modes.
    ''' </summary>
    Dim gNotSelected As Boolean = False
    Dim startEditNew As Boolean = False

    Dim gEditting As Boolean = False
    Dim gConfirmingNewMode As Boolean = False
    Dim gSizeValidating As Boolean = False

    ''' <summary>
    ''' Both start at 0 until they are assigned.
    ''' </summary>
    Private mComboBoxValueHori As Integer
    Private mComboBoxValueVert As Integer

#Region "Update Window"

    ''' <summary>
    ''' Starts as Nothing rather than an empty array, so code that reads it before the list is
    ''' filled must handle Nothing.
    ''' </summary>
    Dim _specList() As SheetSpec = Nothing
    Dim gUpdating As Boolean = False
    Dim gInitialized As Boolean = False

#End Region

#Region "designing"

    Private gPaperWidth As Double = 210
    Private gPaperHeight As Double = 297

    ''' <summary>
    ''' With 2 vertical and 6 horizontal, the starting grid holds 2 × 6 = 12 labels per sheet.
    ''' </summary>
    Private countVertical As Integer = 2
    Private countHorizontal As Integer = 6
    ''' <summary>
    ''' Label size, page margins and label gaps all start at 0.
    ''' </summary>
    Private labelWidth As Double = 0
    Private labelHeight As Double = 0
    Private marginLeft As Double = 0
    Private marginTop As Double = 0
    Private marginRight As Double = 0
    Private marginBottom As Double = 0
    Private marginHorizontal As Double = 0
    Private marginVertical As Double = 0

#End Region

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' A False disposing means no managed objects should be touched, and components stays
            ' Nothing when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents trbLeftMargin As System.Windows.Forms.TrackBar
    Friend WithEvents cmbSpecList As CustomComboBox.CustomComboBox
    Friend WithEvents txtSpecName As ComTextBox.CustomTextBox
    Friend WithEvents lblCurrentPaper As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents chkNew As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnDelete As CustomImageButton.CustomImageButton
    Friend WithEvents btnChangeLabelSetting As CustomImageButton.CustomImageButton
    Friend WithEvents btnApplyLabelSetting As CustomImageButton.CustomImageButton
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents txtBottomMargin0 As ComTextBox.CustomTextBox
    Friend WithEvents txtRightMargin0 As ComTextBox.CustomTextBox
    Friend WithEvents pnlBaseBack As System.Windows.Forms.Panel
    Friend WithEvents hscrBase As System.Windows.Forms.HScrollBar
    Friend WithEvents vscrBase As System.Windows.Forms.VScrollBar
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label

End Class
