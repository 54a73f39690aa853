''' <summary>
''' Child form that keeps a text-changed flag and can have its MDI parent reset its contents,
''' reporting success as a Boolean.
''' </summary>
Public Class frmChild

    Dim _mTextChangeFlg As Boolean = False

    ''' <summary>
    ''' コントロールのテキストが変更されたかを取得または設定
    ''' </summary>
    ''' <value>コントロールのテキストが変更されたかを…値</value>
    ''' <returns>値</returns>
    <System.ComponentModel.Description("コントロールのテキストが変更されたかどうか")> _
    Public Property TextChangeFlg() As Boolean
        Get
            Return _mTextChangeFlg
        End Get
        Set(ByVal Value As Boolean)
            Me._mTextChangeFlg = Value
        End Set
    End Property

    ''' <summary>
    ''' Formの内容をデフォルト値にする
    ''' </summary>
    ''' <returns>成否</returns>
    ''' <remarks>呼び出し元のFormを引数にMdiForm.ResetFormsを呼び出す</remarks>
    Protected Function ResetForms() As Boolean

        Dim ok As Boolean = False
        Dim Parent As frmMain = CType(Me.MdiParent, frmMain)
        Try
            ' With no MDI parent nothing is reset, yet the function still returns True.
            If Parent IsNot Nothing Then
                Parent.ResetForms(Me)
            End If

            ' Reached only if the parent's ResetForms did not throw; any exception is swallowed
            ' and False is returned.
            ok = True
        Catch ex As Exception
        End Try

        Return ok
    End Function
    ''' <summary>
    ''' Formの内容を削除する
    ''' </summary>
    Public Overridable Function ResetContent() As Boolean
        Dim ok As Boolean = False

        Try
           
            ' The base version clears nothing and always returns True; derived forms override it.
            ok = True
        Catch ex As Exception

        End Try

        Return ok
    End Function

End Class
