Namespace Global.CustomImageButton

    ''' <summary>
    ''' 状態ごとの画像（通常・ホバー・押下・無効）を表示するボタン
    ''' </summary>
    Public Class CustomImageButton
        Inherits Button

        ''' <summary>
        ''' 子画面で共通に使う書式
        ''' </summary>
        Public Class CustomParentButton
            ''' <summary>
            ''' Shared read-only values, so every button and every child screen uses the same Font
            ''' and Color instances.
            ''' </summary>
            Public Shared ReadOnly ChildDefaultFont As Font = New Font("メイリオ", 9, FontStyle.Regular)
            Public Shared ReadOnly ChildDefaultFontColorGrayDark As Color = Color.FromArgb(64, 64, 64)
            Public Shared ReadOnly ChildBackColorSubOddRowsLightBlue As Color = Color.FromArgb(227, 233, 239)
        End Class

        ''' <summary>
        ''' One image per state, each of which may be Nothing; every setter calls RefreshImage, so a
        ''' change is shown at once.
        ''' </summary>
        Private mNormalImage As Image = Nothing
        Private mHoverImage As Image = Nothing
        Private mPressedImage As Image = Nothing
        Private mDisabledImage As Image = Nothing
        ''' <summary>
        ''' Mouse state flags set by the mouse overrides and read by RefreshImage to pick the image.
        ''' </summary>
        Private mHover As Boolean = False
        Private mPressed As Boolean = False

        Public Property ShowFocusRect As Boolean = True

        Public Property NormalImage As Image
            Get
                Return mNormalImage
            End Get
            Set(value As Image)
                mNormalImage = value
                RefreshImage()
            End Set
        End Property

        Public Property HoverImage As Image
            Get
                Return mHoverImage
            End Get
            Set(value As Image)
                mHoverImage = value
                RefreshImage()
            End Set
        End Property

        Public Property PressedImage As Image
            Get
                Return mPressedImage
            End Get
            Set(value As Image)
                mPressedImage = value
                RefreshImage()
            End Set
        End Property

        Public Property DisabledImage As Image
            Get
                Return mDisabledImage
            End Get
            Set(value As Image)
                mDisabledImage = value
                RefreshImage()
            End Set
        End Property

        ''' <summary>
        ''' 現在の状態の画像で描き直す。画像がなければ次の画像、それもなければ通常のボタン表示
        ''' </summary>
        Public Sub RefreshImage()
            ' Order of choice: disabled, then pressed, then hover, then normal. A disabled button
            ' without a disabled image shows the normal one, and a pressed button without a
            ' pressed image uses the hover image. For example, with only normal and hover set,
            ' pressing shows the hover image.
            Dim img As Image = mNormalImage

            If Not Enabled Then
                If mDisabledImage IsNot Nothing Then img = mDisabledImage
            ElseIf mPressed AndAlso mPressedImage IsNot Nothing Then
                img = mPressedImage
            ElseIf (mPressed OrElse mHover) AndAlso mHoverImage IsNot Nothing Then
                img = mHoverImage
            End If

            ' With no image at all, the button goes back to the standard style and draws as an
            ' ordinary button; otherwise it becomes flat and borderless, with the image stretched
            ' over the whole face.
            If img Is Nothing Then
                FlatStyle = FlatStyle.Standard
                BackgroundImage = Nothing
            Else
                FlatStyle = FlatStyle.Flat
                FlatAppearance.BorderSize = 0
                BackgroundImageLayout = ImageLayout.Stretch
                BackgroundImage = img
            End If
            Invalidate()
        End Sub

        Protected Overrides ReadOnly Property ShowFocusCues As Boolean
            Get
                ' The focus rectangle is drawn only when ShowFocusRect and the base both allow it.
                Return ShowFocusRect AndAlso MyBase.ShowFocusCues
            End Get
        End Property

        Protected Overrides Sub OnEnabledChanged(e As EventArgs)
            ' Both flags are cleared, so a button that is enabled again does not show a pressed or
            ' hover image left over from before.
            mPressed = False
            mHover = False
            RefreshImage()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnMouseEnter(e As EventArgs)
            mHover = True
            RefreshImage()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(e As EventArgs)
            mHover = False
            ' Leaving also ends the pressed look, even if the mouse button is still held down.
            mPressed = False
            RefreshImage()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            ' Only the left button shows the pressed image, but OnMouseUp clears the pressed state
            ' on the release of any button.
            If e.Button = MouseButtons.Left Then
                mPressed = True
                RefreshImage()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            mPressed = False
            RefreshImage()
            MyBase.OnMouseUp(e)
        End Sub

    End Class

End Namespace
