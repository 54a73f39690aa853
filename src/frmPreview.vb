''' <summary>
''' 印刷するラベルを並べて表示するプレビュー画面
''' </summary>
Public Class frmPreview

    ''' <summary>
    ''' Must be assigned before the form is shown, because Load walks it once and creates one label
    ''' per entry in list order; entries added later never appear.
    ''' </summary>
    Public Property Addresses As List(Of AddressLabelControl.AddressInfo)
    Public Property gFontName As String
    Public Property gFontSize As Single
    Public Property gShowHyphenInPostCode As Boolean
    Public Property gSpaceName As Boolean
    Public Property gSpacePostfix As Boolean
    ''' <summary>
    ''' True draws every label turned by 90 degrees (AddressLabelControl.gRotate90D).
    ''' </summary>
    Public Property gPrintDirection As Boolean
    Public Property gNormalArrange As Boolean
    Public Property gStringColor As Color
    Public Property gStringAlign As AddressLabelControl.AlignTypes

    ''' <summary>
    ''' 宛名ごとにラベルを１枚作り、ラベルの縦横比（86.4×42.3）で並べる
    ''' </summary>
    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each info As AddressLabelControl.AddressInfo In Addresses
            Dim alc As New AddressLabelControl
            ' 346 by 169 gives a ratio of about 2.05, close to 86.4 / 42.3, which is about 2.04.
            alc.Size = New Size(346, 169)
            alc.BackColor = Color.White
            alc.BorderColor = Color.Gray
            ' Every setting is copied from the form's properties at load time, so changing those
            ' properties after the form has loaded leaves existing labels unchanged.
            alc.gFontName = gFontName
            alc.gBaseFontSize = gFontSize
            alc.gShowHyphenInPostCode = gShowHyphenInPostCode
            alc.gSpaceName = gSpaceName
            alc.gSpacePostfix = gSpacePostfix
            alc.gRotate90D = gPrintDirection
            alc.gNormalArrange = gNormalArrange
            alc.gStringColor = gStringColor
            alc.gStringAlign = gStringAlign
            alc.gAddressInfo = info
            flpLabels.Controls.Add(alc)
        Next
    End Sub

End Class
