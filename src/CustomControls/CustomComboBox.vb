Namespace Global.CustomComboBox

    ''' <summary>
    ''' フォーカス時の背景色を持つコンボボックス
    ''' </summary>
    Public Class CustomComboBox
        Inherits ComboBox

        ''' <summary>
        ''' Background colour saved in OnEnter when ColorChange is on, and read back in OnLeave.
        ''' </summary>
        Private mBackColor As Color

        Public Property BorderColor As Color = Color.DarkGray
        Public Property ButtonColor As Color = SystemColors.Control
        Public Property ButtonForeColor As Color = SystemColors.ControlText
        Public Property FocusColor As Color = Color.FromArgb(255, 255, 192)
        ''' <summary>フォーカス中に背景色を FocusColor にするか</summary>
        Public Property ColorChange As Boolean = False

        Protected Overrides Sub OnEnter(e As EventArgs)
            If ColorChange Then
                mBackColor = BackColor
                BackColor = FocusColor
            End If
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            ' The saved colour is put back before the base OnLeave runs, so Leave handlers already
            ' see the original colour.
            If ColorChange Then BackColor = mBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
