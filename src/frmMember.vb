' Declares the designer half of a member form derived from frmChild: the panels, labels and scroll
' bars it lays out, plus private state for the record being edited. That state covers postal
' codes, member and seal IDs, mode, combo-box selections, edit flags and two dates. The
' constructor builds the controls, and Dispose releases the component container before handing off
' to the base form.
Imports LabelPrintType12WithMember.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMember
    Inherits frmChild

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with a Handles clause attach to these controls, and those handlers
    ''' move to any new instance assigned to the field.
    ''' </summary>
    Friend WithEvents pnlAddress As System.Windows.Forms.Panel
    Friend WithEvents lblAddressHeaderBack As System.Windows.Forms.Label
    Friend WithEvents lblSealHeaderBack As System.Windows.Forms.Label
    Friend WithEvents lblAddressTopLeft As System.Windows.Forms.Label
    Friend WithEvents lblSealTopLeft As System.Windows.Forms.Label
    Friend WithEvents pnlMaster As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents vscrMaster As System.Windows.Forms.VScrollBar
    Friend WithEvents pnlMasterBack As System.Windows.Forms.Panel
    Friend WithEvents hscrMaster As System.Windows.Forms.HScrollBar

    '----- 変数定義 at2012/06/26 -----
    Private objDBM As DBManager = Nothing                               'DBManagerオブジェクト
    Private mPostCode1 As Integer                                       '郵便番号1のコード
    Private mPostCode2 As Integer                                       '郵便番号2のコード
    Private mMemberID As Integer                                        '現在処理中の会員ID 0はALL NGは0にしない 0ALL=1,2,3,
    Private mMemberType As Boolean
    Private mSealID As Integer                                          '現在処理中のシールID
    Private mSealType As Boolean
    Private mMode As Integer                                            '現在のモード 会員=0, NG = 1
    ''' <summary>
    ''' Like every Integer field here, these selection values start at 0 until code stores a
    ''' selection.
    ''' </summary>
    Private mComboBoxValueTel1 As Integer                               '電話番号1コンボボックスの選択値 携帯=0, 自宅、勤務先、FAX
    Private mComboBoxValueTel2 As Integer                               '電話番号2コンボボックスの選択値 携帯=0, 自宅、勤務先、FAX
    Private mComboBoxValueTel3 As Integer                               '電話番号3コンボボックスの選択値 携帯=0, 自宅、勤務先、FAX
    Private mComboBoxValueTel4 As Integer                               '電話番号4コンボボックスの選択値 携帯=0, 自宅、勤務先、FAX
    Private mComboBoxValueMail1 As Integer                              'メール1コンボボックスの選択値
    Private mComboBoxValueMail2 As Integer                              'メール2コンボボックスの選択値
    Private mComboBoxValueMail3 As Integer                              'メール3コンボボックスの選択値
    Private mComboBoxValueMail4 As Integer                              'メール4コンボボックスの選択値
    Private mComboBoxValueSeal As Integer                               '切手用タグコンボボックスの選択値 赤=0
    Private mComboBoxValue_seal As Integer                              '切手（D）用タグコンボボックスの選択値 Gray=0
    Private mAddressEditFlg As Boolean                                  '会員登録　編集フラグ true=編集　false=非編集
    Private mSealEditFlg As Boolean                                     '切手登録　編集フラグ true=編集　false=非編集
    ''' <summary>
    ''' Before assignment both Date fields hold the Date default, midnight of January 1 in year 1,
    ''' which can only be told apart from a real date by comparing against that value.
    ''' </summary>
    Private mDateTimePickerBD As Date                                   '会員誕生日
    Private mDateTimePickerMemory As Date                               '記念日

    ''' <summary>
    ''' All control fields above are Nothing until InitializeComponent assigns them, so it must run
    ''' first.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'FORM は dispose をオーバーライドして、コンポーネント一覧をクリーンアップします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block means the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is skipped when Dispose is called with disposing False, and when it
            ' was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
