Namespace Global.CustomDateTimePicker

    ''' <summary>
    ''' 空欄（Text = ""）を保てる日付選択
    ''' </summary>
    Public Class CustomDateTimePicker
        Inherits DateTimePicker

        ''' <summary>
        ''' True while the control shows an empty field; the underlying Value still holds a date,
        ''' and only the Text getter reports "".
        ''' </summary>
        Private mBlank As Boolean = False
        Private mBackColor As Color

        Public Property BorderColor As Color = Color.DarkGray
        Public Property BottomBorderColor As Color = Color.DarkGray
        Public Property FocusColor As Color = Color.FromArgb(255, 255, 192)

        ''' <summary>
        ''' 日付の文字列。"" を設定すると、ユーザーが日付を選ぶまで空欄のまま
        ''' </summary>
        Public Overrides Property Text As String
            Get
                ' While blank, the getter hides whatever date the base control holds, so callers
                ' reading Text get "" instead.
                If mBlank Then Return ""
                Return MyBase.Text
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then
                    SetBlank(True)
                Else
                    ' The date format comes back first: Mono parses the text with the current format
                    SetBlank(False)
                    MyBase.Text = value
                End If
            End Set
        End Property

        Private Sub SetBlank(blank As Boolean)
            mBlank = blank
            ' A blank field is a Custom format of a single space, so nothing is drawn. Leaving
            ' blank goes back to the Long format and clears CustomFormat.
            Format = If(blank, DateTimePickerFormat.Custom, DateTimePickerFormat.Long)
            CustomFormat = If(blank, " ", Nothing)
        End Sub

        Protected Overrides Sub OnCloseUp(e As EventArgs)
            ' Closing the calendar ends the blank state, so the picked date becomes visible.
            If mBlank Then SetBlank(False)
            MyBase.OnCloseUp(e)
        End Sub

        ' Mono raises DropDown but never CloseUp: opening the calendar ends the blank there too
        Private Sub CustomDateTimePicker_DropDown(sender As Object, e As EventArgs) Handles MyBase.DropDown
            If mBlank Then SetBlank(False)
        End Sub

        Protected Overrides Sub OnValueChanged(e As EventArgs)
            ' The Focused check keeps value changes made from code while unfocused from ending the
            ' blank state; only a change made while the control has focus reveals the date.
            If mBlank AndAlso Focused Then SetBlank(False)
            MyBase.OnValueChanged(e)
        End Sub

        Protected Overrides Sub OnEnter(e As EventArgs)
            ' Unlike the text box and combo box, this control changes its background on every
            ' focus, with no ColorChange switch.
            mBackColor = BackColor
            BackColor = FocusColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(e As EventArgs)
            BackColor = mBackColor
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
