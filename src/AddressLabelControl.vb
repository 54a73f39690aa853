' Draws a postal address label on a Windows Forms control: a postal code, two address lines and
' two name lines, sized from a reference label and scaled to the control's current size. The
' display options and label text live in fields and properties. Most option setters call
' Invalidate, but the text and sizing auto-properties do not. OnPaint reads all of this state in
' one pass: it sets up rotation, converts reference units to pixels, and formats the postal code
' and names. It then draws either five evenly spaced rows or a fixed six-position layout,
' shrinking any line that overruns the width.
Imports System.ComponentModel
Imports System.Text.RegularExpressions

Public Class AddressLabelControl

    ''' <summary>
    ''' Horizontal placement for every line: Left starts at the scaled left margin, Center centres
    ''' within the width minus both margins, and Right ends one margin from the right edge.
    ''' </summary>
    Public Enum AlignTypes As Integer
        Left = 0
        Center = 1
        Right = 2
    End Enum

    ''' <summary>
    ''' Backing fields for the options below; their setters call Invalidate so the change shows on
    ''' the next paint.
    ''' </summary>
    Private showHyphenInPostCode As Boolean = False
    Private spaceName As Boolean = False
    Private spacePostfix As Boolean = False

    ''' <summary>
    ''' Backs gRotate90D; when True, OnPaint swaps width and height and draws in a space rotated by
    ''' 90 degrees.
    ''' </summary>
    Private printDirection As Boolean = False

    Private stringColor As Color = Drawing.Color.Black
    Private stringAlign As AlignTypes = AlignTypes.Left


    <Description("枠線の色を設定します。")> _
    Public Property BorderColor As Color = Drawing.Color.Transparent
    <Description("余白の色を設定します。")> _
    Public Property MarginColor As Color = Drawing.Color.Transparent
    <Description("フォント名を設定します。")> _
    Public Property gFontName As String = "ＭＳ 明朝"
    <Description("左側の余白を設定します。（ピクセル単位）")> _
    Public Property gBaseLeftMargin As Single = 5
    <Description("上側の余白を設定します。（ピクセル単位）")> _
    Public Property gBaseTopMargin As Single = 4
    <Description("行間の広さを設定します。（ピクセル単位）")> _
    Public Property gBaseLineSpace As String = 2
    ''' <summary>
    ''' OnPaint divides the control width by gBaseWidth and the height by gBaseHeight, then takes
    ''' the smaller ratio as its scale. Margins, line space and font size are all expressed in these
    ''' reference units.
    ''' </summary>
    <Description("ラベルの縦横比について、横の値を設定します。")> _
    Public Property gBaseWidth As Single = 86.4
    <Description("ラベルの縦横比について、縦の値を設定します。")> _
    Public Property gBaseHeight As Single = 42.3
    <Description("文字列描画へのアンチエイリアス有無を設定します。")> _
    Public Property gAntiAlias As Boolean = False


    Private mDefaultFontSize As Single = 12
    Private mBaseFontSize As Single = -1
    Private mNormalArrange As Boolean = False

    ''' <summary>
    ''' Fallback used when neither gBaseFontSize nor a forced size is positive; setting it does not
    ''' request a repaint.
    ''' </summary>
    <Description("デフォルトのフォントサイズを設定します。（ピクセル単位）")> _
    Public Property gDefaultFontSize As Single
        Get
            Return mDefaultFontSize
        End Get
        Set(ByVal Value As Single)
            mDefaultFontSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at -1, so by default OnPaint falls back to gDefaultFontSize; zero or negative has the
    ''' same effect.
    ''' </summary>
    <Description("フォントサイズを設定します。（ピクセル単位）")> _
    Public Property gBaseFontSize As Single
        Get
            Return mBaseFontSize
        End Get
        Set(ByVal Value As Single)
            mBaseFontSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Selects the five-equal-rows layout unless an AddressInfo with gForceArrange set overrides
    ''' it.
    ''' </summary>
    <Description("均等割り付けを設定します。")> _
    Public Property gNormalArrange As Boolean
        Get
            Return mNormalArrange
        End Get
        Set(ByVal Value As Boolean)
            mNormalArrange = Value
            Invalidate()
        End Set
    End Property
    <Description("郵便番号にハイフンを表示するかを設定します。")> _
    Public Property gShowHyphenInPostCode As Boolean
        Get
            Return showHyphenInPostCode
        End Get
        Set(ByVal Value As Boolean)
            showHyphenInPostCode = Value
            Invalidate()
        End Set
    End Property
    <Description("名前のスペース有無を設定します。")> _
    Public Property gSpaceName As Boolean
        Get
            Return spaceName
        End Get
        Set(ByVal Value As Boolean)
            spaceName = Value
            Invalidate()
        End Set
    End Property
    <Description("敬称のスペース有無を設定します。")> _
    Public Property gSpacePostfix As Boolean
        Get
            Return spacePostfix
        End Get
        Set(ByVal Value As Boolean)
            spacePostfix = Value
            Invalidate()
        End Set
    End Property
    <Description("文字列を90度回転させて描画するか否かを設定します。")> _
    Public Property gRotate90D() As Boolean
        Get
            Return printDirection
        End Get
        Set(ByVal Value As Boolean)
            printDirection = Value
            Invalidate()
        End Set
    End Property
    <Description("文字の色を設定します。")> _
    Public Property gStringColor() As Color
        Get
            Return stringColor
        End Get
        Set(ByVal Value As Color)
            stringColor = Value
            Invalidate()
        End Set
    End Property
    <Description("文字の水平配置を設定します。")> _
    Public Property gStringAlign() As AlignTypes
        Get
            Return stringAlign
        End Get
        Set(ByVal Value As AlignTypes)
            stringAlign = Value
            Invalidate()
        End Set
    End Property


    ''' <summary>
    ''' Label text read by OnPaint; setting these does not repaint, so use gAddressInfo or call
    ''' Invalidate afterwards.
    ''' </summary>
    <Description("郵便番号を設定します。")> _
    Public Property gPostCode As String = ""
    <Description("住所欄（１）を設定します。")> _
    Public Property gAddress1 As String = ""
    <Description("住所欄（２）を設定します。")> _
    Public Property gAddress2 As String = ""
    <Description("名前欄（１）を設定します。")> _
    Public Property gName1 As String = ""
    <Description("名前欄（２）を設定します。")> _
    Public Property gName2 As String = ""

    ''' <summary>
    ''' Set only through gAddressInfo: a positive gForceFontSize replaces gBaseFontSize, and when
    ''' gForceArrange is True, gForceNormalArrange chooses the layout instead of gNormalArrange.
    ''' </summary>
    Private Property gForceFontSize As Integer = -1
    Private Property gForceArrange As Boolean = False
    Private Property gForceNormalArrange As Boolean = False

    Public Class AddressInfo
        Public Property gPostCode As String = ""
        Public Property gAddress1 As String = ""
        Public Property gAddress2 As String = ""
        Public Property gName1 As String = ""
        Public Property gName2 As String = ""
        Public Property gForceFontSize As Integer = -1
        Public Property gForceArrange As Boolean = False
        Public Property gForceNormalArrange As Boolean = False
    End Class

    ''' <summary>
    ''' Copies every member of value and repaints once; value must not be Nothing, as its members
    ''' are read unchecked.
    ''' </summary>
    <Description("宛名情報を設定します。")> _
    Public WriteOnly Property gAddressInfo As AddressInfo
        Set(ByVal value As AddressInfo)
            gPostCode = value.gPostCode
            gAddress1 = value.gAddress1
            gAddress2 = value.gAddress2
            gName1 = value.gName1
            gName2 = value.gName2
            gForceFontSize = value.gForceFontSize
            gForceArrange = value.gForceArrange
            gForceNormalArrange = value.gForceNormalArrange
            Invalidate()
        End Set
    End Property

    Public Sub New()
        ' このコールは、コンポーネント デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>
    ''' Recomputes every size from the current control size on each call, fills the background,
    ''' draws the border and text, then disposes its brush and base font.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        Dim g As Graphics = e.Graphics

        Dim labelWidth As Single = Me.Width
        Dim labelHeight As Single = Me.Height
        ' Rotating 90 degrees maps (x, y) to (-y, x), pushing content to negative x; translating
        ' by Width-1 first brings it back inside the control. Swapping width and height lets the
        ' rest lay out as if unrotated.
        If gRotate90D = True Then
            labelWidth = Me.Height
            labelHeight = Me.Width
            g.TranslateTransform(Me.Width - 1, 0)
            g.RotateTransform(90)
        End If

        ' Example: an 864 x 423 control gives scaleX = 864/86.4 = 10 and scaleY = 423/42.3 = 10,
        ' so scale = 10 and labelHeightScaled = 423.
        Dim scaleX As Single = labelWidth / gBaseWidth
        Dim scaleY As Single = labelHeight / gBaseHeight
        Dim scale As Single = scaleX
        If scaleY < scaleX Then
            scale = scaleY
        End If

        ' Precedence is a positive forced size, then gBaseFontSize, then gDefaultFontSize, each
        ' divided by 3 into reference units; with the defaults fsize = 12/3 = 4.
        Dim fsize As Single = gBaseFontSize / 3
        If gForceFontSize > 0 Then
            fsize = gForceFontSize / 3
        End If
        If fsize <= 0 Then
            fsize = gDefaultFontSize / 3
        End If
        Dim labelWidthScaled As Single = gBaseWidth * scale
        Dim labelHeightScaled As Single = gBaseHeight * scale
        ' Reference units become pixels via labelHeightScaled / gBaseHeight: in the example the
        ' font is 4/42.3*423 = 40 px, the left margin 50 px, and the line space 2/42.3*423*0.95 =
        ' 19 px.
        Dim fontHeightScaled As Single = fsize / gBaseHeight * labelHeightScaled
        Dim xStart As Single = gBaseLeftMargin / gBaseHeight * labelHeightScaled
        Dim yStart As Single = gBaseTopMargin / gBaseHeight * labelHeightScaled
        Dim spaceScaled As Single = gBaseLineSpace / gBaseHeight * labelHeightScaled * 0.95
        Dim xPos As Single
        xPos = Single.NaN

        Dim StringBrushA As New System.Drawing.SolidBrush(gStringColor)

        Dim drawCount As Single
        ' The fixed layout is six font heights plus three spaces tall, and yStart centres it,
        ' replacing the top-margin value above; example: 40*6 + 19*3 = 297, so yStart =
        ' (423-297)/2 = 63.
        drawCount = fontHeightScaled * 6 + spaceScaled * 3
        yStart = (labelHeight - drawCount) / 2

        Dim yAdjustRate As Single = 0
        ' On a portrait label the block starts one sixth down, and yAdjustRate spreads the lines
        ' by a quarter of any room left in the upper half. It is zero when the block is taller
        ' than that half.
        If labelHeight > labelWidth Then
            yAdjustRate = Math.Max(0, ((labelHeight / 2 - drawCount) / 4))
            yStart = labelHeight / 6
        End If

        'image
        Dim sPost As String = gPostCode
        ' The 〒 mark is added when hyphens are on or the code is exactly seven digits; other codes
        ' are drawn as given. An empty code would become a lone 〒, which ^〒$ removes. With hyphens
        ' on, 1234567 becomes 〒123-4567. A code with three or fewer characters, or one whose
        ' fourth character is already a hyphen, is left as is.
        If gShowHyphenInPostCode OrElse Regex.IsMatch(gPostCode, "^[0-9][0-9][0-9][0-9][0-9][0-9][0-9]$") Then
            sPost = Regex.Replace("〒" + gPostCode, "^〒$", "")
            If gShowHyphenInPostCode Then
                sPost = Regex.Replace(sPost, "^(〒...)([^-].*)$", "$1-$2")
            End If
        End If

        ' Base font at the scaled pixel size; overrunning lines later get their own smaller font.
        Dim sFont As New Font(gFontName, fontHeightScaled, GraphicsUnit.Pixel)

        Dim s1 As String = gName1
        Dim s2 As String = gName2
        If gSpaceName Then
            s1 = Regex.Replace(Regex.Replace(Regex.Replace(s1, "(.)", "　$1"), "^　", ""), "\(　(.)　\)", "($1)")
            s2 = Regex.Replace(Regex.Replace(Regex.Replace(s2, "(.)", "　$1"), "^　", ""), "\(　(.)　\)", "($1)")
        End If
        If Not gSpacePostfix Then
            s1 = Regex.Replace(s1, "御　中", "御中")
            s2 = Regex.Replace(s2, "御　中", "御中")
        End If
        Dim ls1 As SizeF
        Dim ls2 As SizeF
        ls1 = g.MeasureString(s1, sFont)
        ls2 = g.MeasureString(s2, sFont)
        ' If either spaced name overruns, spacing is retried with half-width spaces, which also
        ' turns existing full-width spaces half-width. If they still overrun, the plain names are
        ' used and the drawing code shrinks them.
        If xStart + ls1.Width > labelWidth OrElse xStart + ls2.Width > labelWidth Then
            'change space
            s1 = gName1
            s2 = gName2
            If gSpaceName Then
                s1 = Regex.Replace(Regex.Replace(Regex.Replace(Regex.Replace(s1, "(.)", " $1"), "^ ", ""), "\( (.) \)", "($1)"), "　", " ")
                s2 = Regex.Replace(Regex.Replace(Regex.Replace(Regex.Replace(s2, "(.)", " $1"), "^ ", ""), "\( (.) \)", "($1)"), "　", " ")
            End If
            If Not gSpacePostfix Then
                s1 = Regex.Replace(s1, "御 中", "御中")
                s2 = Regex.Replace(s2, "御 中", "御中")
            End If
            ls1 = g.MeasureString(s1, sFont)
            ls2 = g.MeasureString(s2, sFont)
            If xStart + ls1.Width > labelWidth OrElse xStart + ls2.Width > labelWidth Then
                s1 = gName1
                s2 = gName2
            End If
        End If

        Using backBrush As New System.Drawing.SolidBrush(Me.BackColor)
            g.FillRectangle(backBrush, 0, 0, labelWidth, labelHeight)
        End Using
        Using borderPen As New System.Drawing.Pen(Me.BorderColor)
            g.DrawRectangle(borderPen, 0, 0, labelWidth - 1, labelHeight - 1)
        End Using
        If gAntiAlias Then
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        End If

        Dim ls As System.Drawing.SizeF = New System.Drawing.SizeF()

        ' AndAlso binds tighter than OrElse, so this means gNormalArrange when no override is
        ' forced, otherwise gForceNormalArrange.
        If (Not gForceArrange) AndAlso gNormalArrange OrElse (gForceArrange AndAlso gForceNormalArrange) Then
            Dim ss() As String = {sPost, gAddress1, gAddress2, s1, s2}
            ' Splits the height into five equal rows and centres one string in each; a 423 px
            ' label gives 84.6 px rows.
            Dim ySpace As Single = labelHeight / ss.Count
            For i As Integer = 0 To ss.Count - 1
                Dim ls0 As SizeF = g.MeasureString(ss(i), sFont)
                ' An overrunning line gets a font scaled to fit within the width less 1.5 margins;
                ' e.g. an 800 px line on an 864 px label with a 50 px margin is redrawn at
                ' 40*(864-75)/800 = 39.45 px.
                If xStart + ls0.Width > labelWidth Then
                    Dim newfsize As Single = fontHeightScaled * ((labelWidth - xStart * 1.5) / ls0.Width)
                    Dim sFont2 As New Font(gFontName, newfsize, GraphicsUnit.Pixel)
                    Dim ls3 As SizeF = g.MeasureString(ss(i), sFont2)
                    ls = g.MeasureString(ss(i), sFont2)
                    xPos = xStart
                    If stringAlign = AlignTypes.Center Then
                        xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                    ElseIf stringAlign = AlignTypes.Right Then
                        xPos = labelWidth - ls.Width - xStart
                    End If
                    g.DrawString(ss(i), sFont2, StringBrushA, xPos, ySpace * i + (ySpace - ls3.Height) / 2)
                    sFont2.Dispose()
                Else
                    ls = g.MeasureString(ss(i), sFont)
                    xPos = xStart
                    If stringAlign = AlignTypes.Center Then
                        xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                    ElseIf stringAlign = AlignTypes.Right Then
                        xPos = labelWidth - ls.Width - xStart
                    End If
                    ' Full-size lines are lowered by one twelfth of their height; shrunk lines are
                    ' not.
                    g.DrawString(ss(i), sFont, StringBrushA, xPos, ySpace * i + (ySpace - ls0.Height) / 2 + ls0.Height / 12)
                End If
            Next
        Else
            'uspsITF
            ls = g.MeasureString(sPost, sFont)
            ' The postal code sits at 0.8 of yStart. The addresses sit one and two font heights
            ' below yStart, the names four and five below, leaving one position empty. yAdjustRate
            ' adds growing offsets on portrait labels.
            xPos = xStart
            If stringAlign = AlignTypes.Center Then
                xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
            ElseIf stringAlign = AlignTypes.Right Then
                xPos = labelWidth - ls.Width - xStart
            End If
            g.DrawString(sPost, sFont, StringBrushA, xPos, yStart * 0.8 + yAdjustRate * 0.5)

            'usaddress
            Dim la1 As SizeF = g.MeasureString(gAddress1, sFont)
            Dim la2 As SizeF = g.MeasureString(gAddress2, sFont)
            ' Both address lines share one shrunk font sized from the wider line, so they stay the
            ' same size when either overruns.
            If xStart + la1.Width > labelWidth OrElse xStart + la2.Width > labelWidth Then
                Dim newfsize As Single = fontHeightScaled * ((labelWidth - xStart * 1.5) / Math.Max(la1.Width, la2.Width))
                Dim sFont2 As New Font(gFontName, newfsize, GraphicsUnit.Pixel)
                ls = g.MeasureString(gAddress1, sFont2)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(gAddress1, sFont2, StringBrushA, xPos, yStart + (fontHeightScaled * 1.0) + (spaceScaled * 1.05) + yAdjustRate * 1.0)
                ls = g.MeasureString(gAddress2, sFont2)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(gAddress2, sFont2, StringBrushA, xPos, yStart + (fontHeightScaled * 2.0) + (spaceScaled * 2.05) + yAdjustRate * 1.25)
                sFont2.Dispose()
            Else
                ls = g.MeasureString(gAddress1, sFont)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(gAddress1, sFont, StringBrushA, xPos, yStart + (fontHeightScaled * 1.0) + (spaceScaled * 1.05) + yAdjustRate * 1.0)
                ls = g.MeasureString(gAddress2, sFont)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(gAddress2, sFont, StringBrushA, xPos, yStart + (fontHeightScaled * 2.0) + (spaceScaled * 2.05) + yAdjustRate * 1.25)
            End If

            'usname
            ls1 = g.MeasureString(s1, sFont)
            ls2 = g.MeasureString(s2, sFont)
            ' Names shrink the same way as the addresses, using the wider of the two name lines.
            If xStart + ls1.Width > labelWidth OrElse xStart + ls2.Width > labelWidth Then
                Dim newfsize As Single = fontHeightScaled * ((labelWidth - xStart * 1.5) / Math.Max(ls1.Width, ls2.Width))
                Dim sFont2 As New Font(gFontName, newfsize, GraphicsUnit.Pixel)
                ls = g.MeasureString(s1, sFont2)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(s1, sFont2, StringBrushA, xPos, yStart + (fontHeightScaled * 4.0) + (spaceScaled * 2.0) + yAdjustRate * 1.95)
                ls = g.MeasureString(s2, sFont2)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(s2, sFont2, StringBrushA, xPos, yStart + (fontHeightScaled * 5.0) + (spaceScaled * 3.0) + yAdjustRate * 2.2)
                sFont2.Dispose()
            Else
                ls = g.MeasureString(s1, sFont)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(s1, sFont, StringBrushA, xPos, yStart + (fontHeightScaled * 4.0) + (spaceScaled * 2.0) + yAdjustRate * 1.95)
                ls = g.MeasureString(s2, sFont)
                xPos = xStart
                If stringAlign = AlignTypes.Center Then
                    xPos = (labelWidth - xStart * 2 - ls.Width) / 2 + xStart
                ElseIf stringAlign = AlignTypes.Right Then
                    xPos = labelWidth - ls.Width - xStart
                End If
                g.DrawString(s2, sFont, StringBrushA, xPos, yStart + (fontHeightScaled * 5.0) + (spaceScaled * 3.0) + yAdjustRate * 2.2)
            End If
        End If

        StringBrushA.Dispose()
        sFont.Dispose()

        ' Reset regardless of gAntiAlias, so the anti-alias hint set above does not remain on the
        ' Graphics.
        e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
    End Sub

End Class
