' Draws a scaled preview of a sheet of labels and keeps the sheet's size fields consistent while
' the user edits them. Size boxes and count combo boxes feed validateSizeText, which replaces
' empty, unparsable or negative entries. They then feed updateControls, which parses every field
' into the form's fields, derives the right and bottom margins so that each row and column adds up
' to the paper size, and writes any changed value back. printAddressLabelPage reads those same
' fields, with gPaperWidth and gPaperHeight, to lay out the grid in pctPreview. The gUpdating and
' gSizeValidating flags stop the Text writes made by these methods from re-entering them through
' TextChanged.
Imports System.Drawing.Drawing2D

Partial Public Class frmSetupPaper
    Inherits frmChild

#Region "Declaration"

#End Region

#Region "Display"
    ''' <summary>
    ''' Paints the preview in stages. It scales the sheet to fit pctPreview, draws each label
    ''' outline column by column, and then highlights the margin, gap or label dimension chosen by
    ''' typeVaring. Any exception goes to the console and ends the drawing at that point.
    ''' </summary>
    Private Sub printAddressLabelPage(ByVal e As PaintEventArgs)
        Try

            Dim countV As Integer
            Dim countH As Integer


            Dim paperLength As Double 'mm; vertical
            Dim paperWidth As Double 'mm: horizontal
            Dim labelLength As Double
            Dim labelWidth As Double
            Dim labelCountVertical As Integer
            Dim labelCountHorizontal As Integer
            Dim marginHorizontal As Double
            Dim marginVertical As Double
            Dim paperMarginTop As Double
            Dim paperMarginBottom As Double
            Dim paperMarginLeft As Double
            Dim paperMarginRight As Double

            Dim top As Integer
            Dim left As Integer
            Dim right As Integer
            Dim bottom As Integer
            Dim horizontalSpace As Integer
            Dim verticalSpace As Integer

            Dim labelWidthPx As Integer = -1
            Dim labelLengthPx As Integer = -1
            Dim remainingWidth As Integer = -1
            Dim remainingLength As Integer = -1

            top = -1
            left = -1
            bottom = -1
            right = -1
            horizontalSpace = -1
            verticalSpace = -1

            Dim sheetWidthPx As Integer
            Dim sheetHeightPx As Integer

            sheetWidthPx = 0
            sheetHeightPx = 0

            Dim labelLeft As Integer = -1
            Dim labelTop As Integer = -1

            Dim labelRight As Integer = -1
            Dim labelBottom As Integer = -1

            Dim xHelper As Integer = -1
            Dim yHelper As Integer = -1

            Dim overlapRight As Integer = -1
            Dim overlapBottom As Integer = -1

            Dim labelWidthU As Integer = -1
            Dim labelLengthU As Integer = -1

            Dim firstLine As Boolean = False

            ' The preview is laid out on the selected sheet, gPaperWidth x gPaperHeight.
            paperWidth = gPaperWidth ' mm
            paperLength = gPaperHeight  ' mm

            ' These fixed defaults are overwritten just below by the form's current counts,
            ' margins and gaps, so only the form values reach the drawing.
            paperMarginTop = 21.2
            paperMarginLeft = 18.6
            paperMarginBottom = -1
            paperMarginRight = -1


            labelWidth = 86.4 ' mm
            labelLength = 42.3 ' mm

            marginHorizontal = 0 ' mm
            marginVertical = 0 ' mm
            labelCountHorizontal = 2
            labelCountVertical = 6


            ' These values come from the fields that updateControls fills, where the right and
            ' bottom margins are already derived from the paper size.
            labelCountVertical = countVertical
            labelCountHorizontal = countHorizontal

            paperMarginLeft = marginLeft
            paperMarginTop = marginTop
            paperMarginRight = marginRight
            paperMarginBottom = Me.marginBottom

            marginHorizontal = Me.marginHorizontal
            marginVertical = Me.marginVertical

            ' Label size in mm is whatever is left after the margins and the count - 1 gaps,
            ' shared out evenly. Example: 210 mm width, 18.6 mm side margins, no gap and 2 columns
            ' give (210 - 18.6 - 18.6 - 0) / 2 = 86.4.
            labelWidth = (paperWidth - paperMarginLeft - paperMarginRight - marginHorizontal * (labelCountHorizontal - 1)) / labelCountHorizontal
            labelLength = (paperLength - paperMarginTop - paperMarginBottom - marginVertical * (labelCountVertical - 1)) / labelCountVertical

            Dim displayWidth As Double
            Dim displayLength As Double

            displayWidth = pctPreview.Width
            displayLength = pctPreview.Height



            ' Convert these values to display size (window size)
            ' order of calculation:
            ' first set borders, then labels (label size in pixels!). 
            ' Otherwise you may run out of space

            Dim scaleX As Double
            Dim scaleY As Double

            scaleX = displayWidth / paperWidth
            scaleY = displayLength / paperLength


            Dim scaleToApply As Double

            ' The smaller scale factor is used for both axes, so the whole sheet fits and keeps
            ' its proportions. Example: a 300 x 424 px box and a 210 x 297 mm sheet give 1.4286
            ' and 1.4276, so 1.4276 px per mm is applied.
            scaleToApply = scaleX
            If (scaleY < scaleX) Then
                scaleToApply = scaleY
            End If

            ' Margins and gaps are floored to whole pixels, so 21.2 mm at 1.4276 px per mm becomes
            ' 30 px, not 30.27.
            horizontalSpace = Math.Floor(scaleToApply * marginHorizontal)
            verticalSpace = Math.Floor(scaleToApply * marginVertical)

            left = Math.Floor(scaleToApply * paperMarginLeft)
            top = Math.Floor(scaleToApply * paperMarginTop)
            right = Math.Floor(scaleToApply * paperMarginRight)
            bottom = Math.Floor(scaleToApply * paperMarginBottom)


            ' A margin that rounds to 0 px or less becomes 0 and reserves no pixel; a visible
            ' margin reserves one extra pixel for the label outline next to it.
            If (left <= 0) Then

                left = 0
            Else
                sheetWidthPx += 1

            End If

            If (top <= 0) Then

                top = 0
            Else
                sheetHeightPx += 1

            End If

            If (right <= 0) Then

                right = 0
            Else
                sheetWidthPx += 1

            End If

            If (bottom <= 0) Then

                bottom = 0
            Else

                sheetHeightPx += 1

            End If


            ' Pixels left for all labels in one row: the box width minus both margins, the count -
            ' 1 gaps and the outline pixels counted above. Example: a 300 px box, 26 px margins on
            ' both sides, no gap and both margins visible give 300 - 52 - 2 = 246.
            labelWidthPx = displayWidth - 0 - (left + right + horizontalSpace * (labelCountHorizontal - 1)) - sheetWidthPx
            labelLengthPx = displayLength - 0 - (top + bottom + verticalSpace * (labelCountVertical - 1)) - sheetHeightPx

            ' Integer division truncates, so the labels never exceed the available space.
            ' Example: 173 \ 2 gives 86, and 175 \ 2 gives 87.
            labelWidthU = labelWidthPx \ labelCountHorizontal
            ' A count of 0 makes this integer division throw, and the Catch below then logs the
            ' error, so no labels are drawn.
            labelLengthU = labelLengthPx \ labelCountVertical

            remainingWidth = labelWidthPx Mod labelCountHorizontal
            remainingLength = labelLengthPx Mod labelCountVertical

            xHelper = labelWidthU
            yHelper = labelLengthU


            'mark page
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, pctPreview.Width - 1, pctPreview.Height - 1)

            'if no label is selected
            If (gNotSelected = True) Then
                ' With nothing selected, the inside of the frame is greyed and the method returns
                ' before any labels or highlights are drawn. The frame drawn just before stays
                ' visible.
                Using backBrush As New SolidBrush(Color.FromArgb(245, 245, 245))
                    e.Graphics.FillRectangle(backBrush, 1, 1, pctPreview.Width - 3, pctPreview.Height - 3)
                End Using
                Exit Sub
            End If


            ' The first label starts one pixel past a visible left margin, which matches the
            ' outline pixel reserved in sheetWidthPx. With a zero margin it starts at x = 0.
            labelLeft = left
            If (left > 0) Then
                labelLeft = labelLeft + 1
            End If
            ' Labels are drawn column by column. labelTop restarts at the top for each column and
            ' advances by label height plus gap for each row.
            For countH = 1 To labelCountHorizontal
                labelTop = top
                If (top > 0) Then
                    labelTop = labelTop + 1
                End If
                xHelper = labelWidthU
                For countV = 1 To labelCountVertical

                    yHelper = labelLengthU

                    ' Without a gap, the outline is one pixel wider, so its far edge lands on the
                    ' next label's first pixel and neighbours share a single line. With a gap, the
                    ' outline ends on the label's own last pixel. Example: labelLeft 27 and width
                    ' 123 with no gap put the edge at 150, where the next label starts.
                    overlapRight = 0
                    If (horizontalSpace <= 0) Then

                        overlapRight = 1
                    End If

                    overlapBottom = 0

                    If (verticalSpace <= 0) Then

                        overlapBottom = 1

                    End If

                    e.Graphics.DrawRectangle(Pens.Black, labelLeft, labelTop, xHelper + overlapRight - 1, yHelper + overlapBottom - 1)
                    ' labelRight and labelBottom keep the far edge of the last label drawn.
                    ' TypeLeft and TypeTop use them as the start of the right and bottom margin
                    ' highlights.
                    labelRight = labelLeft + xHelper + overlapRight - 0
                    labelBottom = labelTop + yHelper + overlapBottom - 0

                    labelTop = labelTop + (yHelper + verticalSpace)

                Next
                labelLeft = labelLeft + (xHelper + horizontalSpace)

            Next

            'mark lines
            Dim brush As LinearGradientBrush = Nothing

            ' typeVaring picks which measurement to highlight. A value that matches none of the
            ' cases leaves only the labels and the frame.
            Select Case typeVaring

                Case mTypeVariable.TypeLeft
                    ' firstLine chooses a two-colour gradient. With it False, as set above, both
                    ' ends of the brush share one colour and the fill is solid.
                    If firstLine = True Then
                        Dim rect As Rectangle
                        ' The highlight brushes are built from a rectangle as wide as the left
                        ' margin, and at least one pixel wide.
                        rect = New Rectangle(0, 0, Math.Max(1, left), pctPreview.Height)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(248, 202, 1), Color.FromArgb(255, 248, 121), LinearGradientMode.Vertical)
                    Else
                        Dim rect As Rectangle
                        rect = New Rectangle(0, 0, Math.Max(1, left), pctPreview.Height)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(248, 202, 1), Color.FromArgb(248, 202, 1), LinearGradientMode.Vertical)

                    End If

                    ' Both side margins are highlighted together: first the strip from x = 0 to
                    ' left, then the area right of labelRight, with a thick line near the box's
                    ' right edge.
                    e.Graphics.FillRectangle(brush, 0, 1, left, pctPreview.Height - 2)
                    Using borderPen As New Pen(Color.FromArgb(248, 202, 1), 2), edgePen As New Pen(Color.FromArgb(248, 202, 1), 3)
                        e.Graphics.DrawLine(borderPen, 0 + 2, 1, 0 + 2, pctPreview.Height - 1)
                        e.Graphics.DrawLine(borderPen, left, 1, left, pctPreview.Height - 1)


                        e.Graphics.FillRectangle(brush, labelRight, 1, pctPreview.Width - 1, pctPreview.Height - 2)
                        e.Graphics.DrawLine(edgePen, pctPreview.Width - 2, 1, pctPreview.Width - 2, pctPreview.Height - 1)
                    End Using
                    brush.Dispose()

                ' TypeTop mirrors TypeLeft on the vertical axis, filling from the top edge down to
                ' top and from labelBottom to the bottom of the box.
                Case mTypeVariable.TypeTop
                    If firstLine = True Then
                        Dim rect As Rectangle
                        rect = New Rectangle(0, 0, pctPreview.Width, top)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(248, 202, 1), Color.FromArgb(255, 248, 121), LinearGradientMode.Vertical)
                    Else
                        Dim rect As Rectangle
                        rect = New Rectangle(0, 0, pctPreview.Width, top)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(248, 202, 1), Color.FromArgb(248, 202, 1), LinearGradientMode.Vertical)

                    End If

                    e.Graphics.FillRectangle(brush, 1, 0, pctPreview.Width - 2, top)
                    Using borderPen As New Pen(Color.FromArgb(248, 202, 1), 2), edgePen As New Pen(Color.FromArgb(248, 202, 1), 3)
                        e.Graphics.DrawLine(borderPen, 1, 0 + 2, pctPreview.Width - 1, 0 + 2)
                        e.Graphics.DrawLine(borderPen, 1, top, pctPreview.Width - 1, top)

                        e.Graphics.FillRectangle(brush, 1, labelBottom - 0, pctPreview.Width - 2, pctPreview.Height - 1)
                        e.Graphics.DrawLine(edgePen, 1, pctPreview.Height - 2 - 0, pctPreview.Width - 1, pctPreview.Height - 2 - 0)
                    End Using
                    brush.Dispose()

                Case mTypeVariable.TypeVertical
                    ' The first vertical gap starts right below the first label row. Each pass
                    ' fills one gap band at least one pixel high, then steps by one label height
                    ' plus gap, for count - 1 gaps in all. Example: top 30, 60 px labels and a 4
                    ' px gap give bands at y = 90 and 154.
                    labelTop = top + labelLengthU

                    yHelper = labelLengthU


                    For countV = 1 To (labelCountVertical - 1)
                        If firstLine = True Then
                            Dim rect As Rectangle
                            rect = New Rectangle(0, labelTop, pctPreview.Width, Math.Max(1, verticalSpace))

                            brush = New LinearGradientBrush(rect, Color.FromArgb(164, 138, 212), Color.FromArgb(234, 218, 255), LinearGradientMode.Vertical)
                        Else
                            Dim rect As Rectangle
                            rect = New Rectangle(0, labelTop, pctPreview.Width, Math.Max(1, verticalSpace))
                            brush = New LinearGradientBrush(rect, Color.FromArgb(164, 138, 212), Color.FromArgb(164, 138, 212), LinearGradientMode.Vertical)

                        End If

                        e.Graphics.FillRectangle(brush, 1, labelTop, pctPreview.Width - 2, Math.Max(1, verticalSpace))
                        Using linePen As New Pen(Color.FromArgb(164, 138, 212), 4)
                            ' The 4 px lines mark the gap's upper edge at labelTop + 1 and its
                            ' lower edge at labelTop + 1 + verticalSpace.
                            e.Graphics.DrawLine(linePen, 1, ((labelTop) - 1) + 2, pctPreview.Width - 1, ((labelTop) - 1) + 2)
                            e.Graphics.DrawLine(linePen, 1, labelTop + 1 + verticalSpace, pctPreview.Width - 1, labelTop + 1 + verticalSpace)
                        End Using
                        brush.Dispose()


                        labelTop = labelTop + (yHelper + verticalSpace)
                    Next

                Case mTypeVariable.TypeHorizontal

                    ' Works like TypeVertical but across the columns: bands start after the first
                    ' label column and step by label width plus gap.
                    labelLeft = left + labelWidthU
                    xHelper = labelWidthU

                    For countH = 1 To (labelCountHorizontal - 1)

                        If firstLine = True Then
                            Dim rect As Rectangle
                            rect = New Rectangle(labelLeft, 0, Math.Max(1, horizontalSpace), pctPreview.Height)

                            brush = New LinearGradientBrush(rect, Color.FromArgb(164, 138, 212), Color.FromArgb(234, 218, 255), LinearGradientMode.Vertical)
                        Else
                            Dim rect As Rectangle
                            rect = New Rectangle(labelLeft, 0, Math.Max(1, horizontalSpace), pctPreview.Height)

                            brush = New LinearGradientBrush(rect, Color.FromArgb(164, 138, 212), Color.FromArgb(164, 138, 212), LinearGradientMode.Vertical)

                        End If

                        e.Graphics.FillRectangle(brush, labelLeft, 1, Math.Max(1, horizontalSpace), pctPreview.Height - 2)
                        Using linePen As New Pen(Color.FromArgb(164, 138, 212), 4)
                            e.Graphics.DrawLine(linePen, (labelLeft) - 1 + 2, 1, ((labelLeft) - 1) + 2, pctPreview.Height - 1)
                            e.Graphics.DrawLine(linePen, labelLeft + 1 + horizontalSpace, 1, labelLeft + 1 + horizontalSpace, pctPreview.Height - 1)
                        End Using
                        brush.Dispose()


                        labelLeft = labelLeft + (xHelper + horizontalSpace)
                    Next

                Case mTypeVariable.TypeWidth

                    ' The width marker sits at the middle of the first label row. The / division
                    ' gives a Double, which is rounded when stored in the Integer labelTop.
                    ' xHelper and yHelper still hold labelWidthU and labelLengthU from the label
                    ' loop. Example: top 30 and 60 px labels give labelTop 60, a bar starting at y
                    ' = 50 that is 20 px high, and end ticks from 45 to 75.
                    labelTop = top + labelLengthU / 2


                    If firstLine = True Then
                        Dim rect As Rectangle
                        rect = New Rectangle(left + 3, CInt(labelTop - yHelper / 6), xHelper, Math.Max(1, CInt(yHelper / 3)))

                        brush = New LinearGradientBrush(rect, Color.FromArgb(62, 180, 173), Color.FromArgb(162, 255, 255), LinearGradientMode.Vertical)
                    Else
                        Dim rect As Rectangle
                        rect = New Rectangle(left + 3, CInt(labelTop - yHelper / 6), xHelper, Math.Max(1, CInt(yHelper / 3)))

                        brush = New LinearGradientBrush(rect, Color.FromArgb(62, 180, 173), Color.FromArgb(62, 180, 173), LinearGradientMode.Vertical)

                    End If


                    ' The bar spans the first label from three pixels in from left to left +
                    ' xHelper, with a tick drawn at each end.
                    e.Graphics.FillRectangle(brush, left + 3, CInt(labelTop - yHelper / 6), xHelper - 1, Math.Max(1, CInt(yHelper / 3)))

                    Using linePen As New Pen(Color.FromArgb(62, 180, 173), 4)
                        e.Graphics.DrawLine(linePen, left + 3, CInt(labelTop - yHelper / 4), left + 3, CInt(labelTop + yHelper / 4))
                        e.Graphics.DrawLine(linePen, left + xHelper, CInt(labelTop - yHelper / 4), left + xHelper, CInt(labelTop + yHelper / 4))
                    End Using
                    brush.Dispose()


                Case mTypeVariable.TypeHeight

                    ' TypeHeight draws the same marker turned upright. It is centred on the first
                    ' label column and runs down from top + 3 to top + yHelper.
                    labelLeft = left + labelWidthU / 2


                    If firstLine = True Then
                        Dim rect As Rectangle
                        rect = New Rectangle(CInt(labelLeft - xHelper / 6), top + 3, Math.Max(1, CInt(xHelper / 3)), yHelper)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(62, 180, 173), Color.FromArgb(162, 255, 255), LinearGradientMode.Vertical)
                    Else
                        Dim rect As Rectangle
                        rect = New Rectangle(CInt(labelLeft - xHelper / 6), top + 3, Math.Max(1, CInt(xHelper / 3)), yHelper)

                        brush = New LinearGradientBrush(rect, Color.FromArgb(62, 180, 173), Color.FromArgb(62, 180, 173), LinearGradientMode.Vertical)

                    End If


                    e.Graphics.FillRectangle(brush, CInt(labelLeft - xHelper / 6), top + 3, Math.Max(1, CInt(xHelper / 3)), yHelper - 1)

                    Using linePen As New Pen(Color.FromArgb(62, 180, 173), 4)
                        e.Graphics.DrawLine(linePen, CInt(labelLeft - xHelper / 4), top + 3, CInt(labelLeft + xHelper / 4), top + 3)
                        e.Graphics.DrawLine(linePen, CInt(labelLeft - xHelper / 4), top + yHelper, CInt(labelLeft + xHelper / 4), top + yHelper)
                    End Using
                    brush.Dispose()

            End Select

            ' The frame is drawn again because the highlight fills above can paint over it.
            e.Graphics.DrawRectangle(Pens.Black, 0, 0, pctPreview.Width - 1, pctPreview.Height - 1)

        Catch ex As Exception
            ' The exception is only written to the console, so it does not propagate out of the
            ' paint code. Whatever was drawn before the failure stays on screen.
            Console.WriteLine("frmSeupPaper: printAddressLabelPage (Exception) {0}", ex.Message)
            Console.WriteLine("frmSeupPaper: printAddressLabelPage (Exception) {0}", ex.StackTrace)
        End Try
    End Sub
#End Region

#Region "UI"
    ''' <summary>
    ''' Shared TextChanged handler for every size box and the spec name. gUpdating is set while
    ''' updateControls writes values back, so those writes return here at once instead of recursing.
    ''' The spec name is not a number, so it skips validation. The sender is passed on so that
    ''' updateControls knows which field to adjust when the sizes overflow the paper.
    ''' </summary>
    Private Sub txtSizes_TextChanged(ByVal sender As Object, ByVal e As Global.System.EventArgs) Handles txtVerticalSpace.TextChanged, txtBottomMargin.TextChanged, txtHorizontalSpace.TextChanged, txtTopMargin.TextChanged, txtRightMargin.TextChanged, txtLeftMargin.TextChanged, txtLabelWidth.TextChanged, txtLabelHeight.TextChanged, txtSpecName.TextChanged
        If gUpdating Then Exit Sub
        If sender IsNot txtSpecName Then validateSizeText(sender)
        updateControls(sender)
        updateTrackBarRange()
        pctPreview.Invalidate()
    End Sub

    ''' <summary>
    ''' Validates again when focus leaves a size box, so the box is corrected even if its last
    ''' TextChanged returned early because gUpdating was set.
    ''' </summary>
    Private Sub txtLabels_Leave(ByVal sender As ComTextBox.CustomTextBox, ByVal e As Global.System.EventArgs) Handles txtVerticalSpace.Leave, txtBottomMargin.Leave, txtHorizontalSpace.Leave, txtTopMargin.Leave, txtRightMargin.Leave, txtLeftMargin.Leave, txtLabelWidth.Leave, txtLabelHeight.Leave
        validateSizeText(sender)
    End Sub

    ''' <summary>
    ''' A count change passes no source control. If the sizes then overflow the paper, none of the
    ''' correction branches in updateControls match, and the negative right or bottom margin is
    ''' written back as computed.
    ''' </summary>
    Private Sub cmbHorizontalCount_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVerticalCount.SelectedIndexChanged, cmbHorizontalCount.SelectedIndexChanged
        If gUpdating Then Exit Sub
        updateControls(Nothing)
        updateTrackBarRange()
        pctPreview.Invalidate()
    End Sub

    ''' <summary>
    ''' Maps a null or empty string to "0", so the Parse calls in updateControls get a number for a
    ''' cleared box. Any other text is returned unchanged, so unparsable text still makes Parse
    ''' throw.
    ''' </summary>
    Private Function validateString(ByVal text As String) As Object
        Dim value As Double = Double.NaN
        If String.IsNullOrEmpty(text) Then
            Return "0"
        Else
            Return text
        End If
    End Function

    ''' <summary>
    ''' Replaces the box's text with a default when it is empty, not parsable as Double, or
    ''' negative. Label width and height default to "1" and also reject 0; margins and gaps default
    ''' to "0". Setting src.Text fires TextChanged again, and gSizeValidating makes that nested call
    ''' return here at once and makes updateControls skip it. Example: clearing the label width box
    ''' turns it into "1".
    ''' </summary>
    Private Sub validateSizeText(Optional ByVal src As ComTextBox.CustomTextBox = Nothing)
        Dim defaultText As String = "0"
        Dim value As Double = Double.NaN
        If src IsNot Nothing Then
            If gSizeValidating Then Exit Sub
            gSizeValidating = True

            If src Is txtLabelWidth OrElse src Is txtLabelHeight Then defaultText = "1"

            If String.IsNullOrEmpty(src.Text) Then
                src.Text = defaultText
            ElseIf Not Double.TryParse(src.Text, value) Then
                src.Text = defaultText
            ElseIf value < 0 OrElse (value = 0 AndAlso defaultText <> "0") Then
                ' A zero margin is kept as typed ("0."), so that a fraction below 1 can follow.
                src.Text = defaultText
            End If

            gSizeValidating = False
        End If
    End Sub

    Private Sub updateControls(Optional ByVal src As Control = Nothing)
        ' Skipped while validateSizeText is correcting a box. The outer TextChanged call reaches
        ' this method again once the correction is finished.
        If gSizeValidating Then Exit Sub
        ' With no sheet selected, only a repaint of the grey preview is requested.
        If gNotSelected Then
            pctPreview.Invalidate()
            Exit Sub
        End If
        If Not gInitialized Then Exit Sub


        ' gUpdating blocks re-entry from the TextChanged events fired by the writes below. It is
        ' cleared after the Catch, so an exception cannot leave it set.
        If gUpdating Then Exit Sub
        gUpdating = True
        Dim item As frmSetupPaper.SheetSpec = Nothing
        Dim validationValue As Double = Double.NaN
        Try
            ' The list is walked only when its first item is a SheetSpec, so a list holding
            ' another type never reaches the typed For Each. The spec whose ID equals specId is
            ' selected.
            If cmbSpecList.Items.Count > 0 AndAlso TypeOf cmbSpecList.Items(0) Is frmSetupPaper.SheetSpec Then
                For Each spec As frmSetupPaper.SheetSpec In cmbSpecList.Items
                    If spec.ID = specId Then
                        cmbSpecList.SelectedItem = spec
                        item = spec
                        Exit For
                    End If
                Next
            End If

            Dim tempWidth As Double = 0.0
            Dim tempHeight As Double = 0.0

            ' Every value is rounded to two decimals, matching the "0.##" format used for the
            ' write-back, so the comparisons below do not flag differences the box cannot show.
            countHorizontal = Integer.Parse(validateString(cmbHorizontalCount.Text))
            countVertical = Integer.Parse(validateString(cmbVerticalCount.Text))
            labelWidth = Math.Round(Double.Parse(validateString(txtLabelWidth.Text)), 2)
            labelHeight = Math.Round(Double.Parse(validateString(txtLabelHeight.Text)), 2)
            marginLeft = Math.Round(Double.Parse(validateString(txtLeftMargin.Text)), 2)
            marginRight = Math.Round(Double.Parse(validateString(txtRightMargin.Text)), 2)
            marginTop = Math.Round(Double.Parse(validateString(txtTopMargin.Text)), 2)
            marginBottom = Math.Round(Double.Parse(validateString(txtBottomMargin.Text)), 2)
            marginHorizontal = Math.Round(Double.Parse(validateString(txtHorizontalSpace.Text)), 2)
            marginVertical = Math.Round(Double.Parse(validateString(txtVerticalSpace.Text)), 2)

            ' The right and bottom margins are recomputed from the other fields on every call, so
            ' what was typed into those boxes is replaced. Example: 210 mm paper, a left margin of
            ' 18.6, two 86.4 mm labels and no gap give 210 - 18.6 - 172.8 = 18.6.
            marginRight = Math.Round(gPaperWidth - marginLeft - (labelWidth * countHorizontal) - (marginHorizontal * (countHorizontal - 1)), 2)
            marginBottom = Math.Round(gPaperHeight - marginTop - (labelHeight * countVertical) - (marginVertical * (countVertical - 1)), 2)

            ' When the row is too wide, the right margin is set to 0 and the field the user
            ' changed absorbs the excess. Example: 100 mm labels give a right margin of -8.6. If
            ' the label width was edited, it becomes (210 - 18.6) / 2 = 95.7; if the left margin
            ' was edited, it becomes 210 - 200 = 10.
            If marginRight < 0 Then
                If src Is trbLabelWidth OrElse src Is txtLabelWidth Then
                    marginRight = 0
                    labelWidth = Math.Round((gPaperWidth - (marginHorizontal * (countHorizontal - 1)) - marginLeft - marginRight) / countHorizontal, 2)
                End If
                If src Is trbLeftMargin OrElse src Is txtLeftMargin Then
                    marginRight = 0
                    marginLeft = Math.Round(gPaperWidth - (labelWidth * countHorizontal) - (marginHorizontal * (countHorizontal - 1)) - marginRight, 2)
                End If
                If src Is trbHorizontalSpace OrElse src Is txtHorizontalSpace Then
                    marginRight = 0
                    marginHorizontal = Math.Round((gPaperWidth - (labelWidth * countHorizontal) - marginLeft - marginRight) / (countHorizontal - 1), 2)
                End If
            End If
            ' The same rule applies to the column height against the paper height, with the bottom
            ' margin set to 0.
            If marginBottom < 0 Then
                If src Is trbLabelHeight OrElse src Is txtLabelHeight Then
                    marginBottom = 0
                    labelHeight = Math.Round((gPaperHeight - (marginVertical * (countVertical - 1)) - marginTop - marginBottom) / countVertical, 2)
                End If
                If src Is trbTopMargin OrElse src Is txtTopMargin Then
                    marginBottom = 0
                    marginTop = Math.Round(gPaperHeight - (labelHeight * countVertical) - (marginVertical * (countVertical - 1)) - marginBottom, 2)
                End If
                If src Is trbVerticalSpace OrElse src Is txtVerticalSpace Then
                    marginBottom = 0
                    marginVertical = Math.Round((gPaperHeight - (labelHeight * countVertical) - marginTop - marginBottom) / (countVertical - 1), 2)
                End If
            End If

            ' Only values that differ from their box are written back, formatted with at most two
            ' decimals and selected so the next keystroke replaces them. gUpdating keeps these
            ' writes from re-entering this method.
            If Double.Parse(txtLabelWidth.Text) <> labelWidth Then
                txtLabelWidth.Text = String.Format("{0:0.##}", labelWidth)
                txtLabelWidth.SelectAll()
            End If
            If Double.Parse(txtLabelHeight.Text) <> labelHeight Then
                txtLabelHeight.Text = String.Format("{0:0.##}", labelHeight)
                txtLabelHeight.SelectAll()
            End If
            If Double.Parse(txtLeftMargin.Text) <> marginLeft Then
                txtLeftMargin.Text = String.Format("{0:0.##}", marginLeft)
                txtLeftMargin.SelectAll()
            End If
            If Double.Parse(txtTopMargin.Text) <> marginTop Then
                txtTopMargin.Text = String.Format("{0:0.##}", marginTop)
                txtTopMargin.SelectAll()
            End If
            If Double.Parse(txtRightMargin.Text) <> marginRight Then
                txtRightMargin.Text = String.Format("{0:0.##}", marginRight)
                txtRightMargin.SelectAll()
            End If
            If Double.Parse(txtBottomMargin.Text) <> marginBottom Then
                txtBottomMargin.Text = String.Format("{0:0.##}", marginBottom)
                txtBottomMargin.SelectAll()
            End If
            If Double.Parse(txtHorizontalSpace.Text) <> marginHorizontal Then
                txtHorizontalSpace.Text = String.Format("{0:0.##}", marginHorizontal)
                txtHorizontalSpace.SelectAll()
            End If
            If Double.Parse(txtVerticalSpace.Text) <> marginVertical Then
                txtVerticalSpace.Text = String.Format("{0:0.##}", marginVertical)
                txtVerticalSpace.SelectAll()
            End If
            pctPreview.Invalidate()
        Catch ex As Exception
            Console.WriteLine(ex.StackTrace)
            Console.WriteLine(ex.Message)
        End Try

        gUpdating = False
    End Sub
#End Region

End Class
