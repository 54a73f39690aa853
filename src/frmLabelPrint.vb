' Declares the designer-side half of a label-printing child form: its controls, its cleanup, and
' the private state the rest of the class works with. Dispose releases the designer component
' container before handing off to frmChild. The fields group into label and member data from
' DataTables and DataRow maps, setting-name strings for display and print options, sheet layout
' counts and margins, and the position, size and zoom of an on-screen sample. Separate flag,
' top-left and mouse-point fields keep moving and scaling the sample as two independent drag
' states.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmLabelPrint
    Inherits frmChild

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on an explicit Dispose call (disposing True). It
            ' stays Nothing when the designer added no components, so the check avoids a null
            ' call.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class is called last, so frmChild cleans up after this form's own
            ' components.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' With WithEvents, any Handles clause on these controls is bound to whichever instance the
    ''' field holds. Assigning a new control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents btnSaveTargets As CustomImageButton.CustomImageButton
    Friend WithEvents btnSampleScaleDownS As System.Windows.Forms.Button
    Friend WithEvents btnSampleScaleUpS As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblSheetType As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents hscrBase As System.Windows.Forms.HScrollBar
    Friend WithEvents vscrBase As System.Windows.Forms.VScrollBar
    Friend WithEvents pnlBaseBack As System.Windows.Forms.Panel
    Friend WithEvents pnlBase As System.Windows.Forms.Panel
    Friend WithEvents lblAlignLeft As System.Windows.Forms.Label
    Friend WithEvents pnlAlign As System.Windows.Forms.Panel
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents lblAlignRight As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblAlignCenter As System.Windows.Forms.Label
    Friend WithEvents lblAlignCenter_Select As System.Windows.Forms.Label
    Friend WithEvents lblAlignLeft_Select As System.Windows.Forms.Label
    Friend WithEvents lblAlignRight_Select As System.Windows.Forms.Label


    Private fUseDefaultSettingsForNameSear As Boolean
    Private intFontSizeForNameSear As Integer
    Private intFontSizeForAddressLabel As Integer
    Private fNormalArrangeForNameSear As Boolean

    Private mobjDBM As DBManager

    Private mfrmSearchForAddress As frmSearch
    Private mfrmSearchForGoods As frmSearch

    Private dtBaseData As DataTable
    Private dtBaseGoods As DataTable
    ''' <summary>
    ''' Each ListViewItem key maps to one DataRow. Calling Add with an item that is already a key
    ''' throws ArgumentException.
    ''' </summary>
    Private mobjListData As Dictionary(Of ListViewItem, DataRow)
    Private mobjListGoods As Dictionary(Of ListViewItem, DataRow)

    Private mboolInitializing As Boolean

    Private mMemberId As Integer
    Private aiAddressInfo As AddressLabelControl.AddressInfo
    Private mTempAndSaved As List(Of Integer)

    Private fTempMemberSelected As Boolean
    Private drTempMemberSelected As DataRow

    '印刷設定用'
    Private mTypeMode As mTypeLabel
    Private mMemberInfo As InfoId
    Private targetMemberInfo As List(Of InfoId)
    Private targetMemberIds As List(Of Integer)

    '標準'
    Private ReadOnly cntPageItem As Integer
    Private cntPageCurrent As Integer

    '選択中のラベル'
    Private idxSelectLabel As Integer

    '印刷済みデータ件数'
    Private cntPrintCurrent As Integer

    'プレビューページ判定用'
    Private mboolPrintForPreview As Boolean

    '表示'
    Private strShowHyphenInPostCodeSettingName As String

    '表示：名前の隣のスペース'
    Private strSpaceNameSettingName As String
    '表示：名称敬称の隣のスペース'
    Private strSpacePostfixSettingName As String

    '印刷'
    Private strPrintDirectionSettingName As String
    Private strBothSideSameMarginSettingName As String

    '各種設定'
    Private strFontNameSettingName As String
    Private strFontSizeSettingName As String
    Private strNormalArrangeSettingName As String
    ''' <summary>
    ''' The text colour is kept as three setting names, one for each of the R, G and B channels.
    ''' </summary>
    Private strStringColorRSettingName As String
    Private strStringColorGSettingName As String
    Private strStringColorBSettingName As String
    Private strStringAlignSettingName As String

    Private mboolHasLabelData As Boolean

    Private mintTempInfoCount As Integer

    Private mstrFontName As String
    Private msingleFontSize As Single

    Private malignHorizontal As AddressLabelControl.AlignTypes

    ''' <summary>
    ''' This array stays Nothing until it is created with New or ReDim.
    ''' </summary>
    Private malcSamples() As AddressLabelControl


    Private mPrintSpecName As String

    Private mPrintSheetType As String
    Private mPrintSheetName As String

    Private mPrintCurrentPaper As Integer
    Private mPrintPaperSelected As Boolean

    Private mPrintHorizontalCount As Integer
    Private mPrintVerticalCount As Integer

    ''' <summary>
    ''' Decimal holds margin and spacing values exactly, without the binary rounding that Single
    ''' would add.
    ''' </summary>
    Private mPrintLeftMargin As Decimal
    Private mPrintTopMargin As Decimal

    Private mPrintHorizontalSpace As Decimal
    Private mPrintVerticalSpace As Decimal

    Private mPrintRightMargin As Decimal
    Private mPrintBottomMargin As Decimal

    Private fShown As Boolean

    Private fDeselecting As Boolean

    ''' <summary>
    ''' The current sample scale sits beside its own minimum and maximum bounds. The size, position
    ''' and centre fields that follow are all Single, in the same units.
    ''' </summary>
    Private mSampleScale As Single
    Private mSampleScaleMin As Single
    Private mSampleScaleMax As Single
    Private mSampleBaseWidth As Single
    Private mSampleBaseHeight As Single
    Private mSampleWidth As Single
    Private mSampleHeight As Single
    Private mSampleLeft As Single
    Private mSampleTop As Single
    Private mSampleCenterX As Single
    Private mSampleCenterY As Single

    Private mSampleScalable As Boolean

    ''' <summary>
    ''' The move gesture pairs a flag with the top-left corner and mouse position captured as
    ''' Points. The scaling fields below use the same three-field layout.
    ''' </summary>
    Private sampleMoving As Boolean
    Private sampleMoveStartTopLeft As Point
    Private sampleMoveStartMousePoint As Point

    Private sampleScaling As Boolean
    Private sampleScaleStartTopLeft As Point
    Private sampleScaleStartMousePoint As Point

    Private firstLoad As Boolean
    Private count As Integer
    Private heightLastSet As Integer
    Private selectedFont As Font

End Class
