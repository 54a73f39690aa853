Namespace Global.ComTextBox

    ''' <summary>
    ''' 数字のみ入力・空欄禁止・フォーカス時の背景色を持つテキストボックス
    ''' </summary>
    Public Class CustomTextBox
        Inherits TextBox

        ''' <summary>
        ''' Background colour from before focus, saved in OnEnter only when ColorChange is on at
        ''' that moment, so OnLeave can put it back.
        ''' </summary>
        Private mBackColor As Color
        ''' <summary>
        ''' Text as it stood when focus arrived; OnLeave restores it when AllowBlank is False and
        ''' the box is being left empty.
        ''' </summary>
        Private mValueOnEnter As String = ""

        ''' <summary>数字と小数点だけを入力できるか</summary>
        Public Property NumberOnly As Boolean = False
        ''' <summary>ユーザーが空欄にできるか</summary>
        Public Property AllowBlank As Boolean = True
        Public Property BorderColor As Color = Color.DarkGray
        Public Property FocusColor As Color = Color.FromArgb(255, 255, 192)
        ''' <summary>フォーカス中に背景色を FocusColor にするか</summary>
        Public Property ColorChange As Boolean = False
        Public Property Tag2 As Object = Nothing

        ''' <summary>コードから設定したテキストは Windows と同じく未編集 (Modified = False) とする</summary>
        Public Overrides Property Text As String
            Get
                Return MyBase.Text
            End Get
            Set(value As String)
                MyBase.Text = value
                Modified = False
            End Set
        End Property

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            ' Control characters such as Backspace always pass, so editing still works; with
            ' NumberOnly set, any other key that is not a digit or "." is swallowed through
            ' Handled.
            If NumberOnly AndAlso Not Char.IsControl(e.KeyChar) AndAlso
                Not ((e.KeyChar >= "0"c AndAlso e.KeyChar <= "9"c) OrElse e.KeyChar = "."c) Then
                e.Handled = True
            End If
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            mValueOnEnter = Text
            If ColorChange Then
                mBackColor = BackColor
                BackColor = FocusColor
            End If
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ' A whitespace-only text counts as blank: entering with "12" and leaving with "  "
            ' restores "12", and because this goes through the overriding Text setter, Modified
            ' ends up False.
            If Not AllowBlank AndAlso Text.Trim() = "" Then
                Text = mValueOnEnter
            End If
            If ColorChange Then BackColor = mBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
