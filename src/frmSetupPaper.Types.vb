' Declares the enums and the nested sheet class used by frmSetupPaper. SheetSpec holds one label
' sheet's layout: maker, name, label counts across and down, margins, gaps and label size. The
' full constructor fills every field. The name-only constructor builds an entry that has a name
' but no layout, and ToString shows such an entry by its name alone.
Option Explicit On

Partial Public Class frmSetupPaper
    Inherits frmChild

#Region "内部列挙"
    ''' <summary>
    ''' Members take implicit values 0 to 6 in declared order, with TypeNone as 0.
    ''' </summary>
    Private Enum mTypeVariable
        TypeNone
        TypeWidth
        TypeHeight
        TypeLeft
        TypeTop
        TypeHorizontal
        TypeVertical
    End Enum
#End Region

#Region "削除状態を表す列挙型"
    ''' <summary>
    ''' Implicit values are 0 for TypeNotDelete and 1 for TypeDoDelete.
    ''' </summary>
    Public Enum mTypeDelete
        TypeNotDelete   '未削除       : 未削除の場合（レーベル）
        TypeDoDelete    '削除済み     : 論理削除にするとき（用紙のみ）
    End Enum
#End Region

#Region "内部列挙"
    ''' <summary>
    ''' Values run 0 to 9 in declared order, so inserting or reordering members changes the number
    ''' of every member after it.
    ''' </summary>
    Private Enum mTypeControlTag
        txtLabelWidth
        txtLabelHeight
        txtLeftMargin
        txtTopMargin
        txtRightMargin
        txtBottomMargin
        txtHorizontalSpace
        txtVerticalSpace
        cmbHorizontalCount
        cmbVerticalCount
    End Enum
#End Region

#Region "内部クラス"
    Private Class SheetSpec
        Public Property ID As Integer
        Public Property Preset As Boolean
        Public Property Maker As String
        Public Property Name As String
        Public Property CountHorizontal As Integer
        Public Property CountVertical As Integer
        Public Property MarginLeft As Double
        Public Property MarginTop As Double
        Public Property MarginHorizontal As Double
        Public Property MarginVertical As Double
        Public Property LabelWidth As Double
        Public Property LabelHeight As Double
        Public Sub New(ByVal id As Integer, ByVal preset As Boolean, ByVal maker As String, _
                       ByVal name As String, ByVal countHorizontal As Integer, ByVal countVertical As Integer, _
                       ByVal marginleft As Double, ByVal marginTop As Double, _
                       ByVal marginHorizontal As Double, ByVal marginVertical As Double, _
                       ByVal labelWidth As Double, ByVal labelHeight As Double)
            Me.ID = id
            Me.Preset = preset
            Me.Maker = maker
            Me.Name = name
            Me.CountHorizontal = countHorizontal
            Me.CountVertical = countVertical
            Me.MarginLeft = marginleft
            Me.MarginTop = marginTop
            Me.MarginHorizontal = marginHorizontal
            Me.MarginVertical = marginVertical
            Me.LabelWidth = labelWidth
            Me.LabelHeight = labelHeight
        End Sub

        ''' <summary>
        ''' Builds an entry with only a name: ID -1 makes ToString show just the name, counts are -1
        ''' and every size is NaN.
        ''' </summary>
        Public Sub New(ByVal name As String)
            ID = -1
            Preset = False
            Maker = Nothing
            Me.Name = name
            CountHorizontal = -1
            CountVertical = -1
            MarginLeft = Double.NaN
            MarginTop = Double.NaN
            MarginHorizontal = Double.NaN
            MarginVertical = Double.NaN
            LabelWidth = Double.NaN
            LabelHeight = Double.NaN
        End Sub
        ''' <summary>
        ''' For Maker "M", Name "N" and 2 by 5 labels, this returns "【M】 N （2×5面）".
        ''' </summary>
        Public Overrides Function ToString() As String
            If ID < 0 Then
                Return String.Format("{0}", Name)
            Else
                Return String.Format("【{0}】 {1} （{2}×{3}面）", Maker, Name, CountHorizontal, CountVertical)
            End If
        End Function
        ''' <summary>
        ''' Does not check ID, so a name-only entry gives "【】（-1×-1面）".
        ''' </summary>
        Public ReadOnly Property SheetType As String
            Get
                Return String.Format("【{0}】（{1}×{2}面）", Maker, CountHorizontal, CountVertical)
            End Get
        End Property
    End Class
#End Region

End Class
