' Keeps the paper layout trackbars and text boxes in step, with each trackbar holding ten times
' the value its text box shows. initForm fills the spec list, selects the stored paper and seeds
' every control from the Print* settings. It then marks the form initialized and calls
' updateControls and then updateTrackBarRange. updateTrackBarRange shrinks the labels to fit the
' paper and recomputes each trackbar's Maximum from the current layout. The shared gUpdating flag
' is set around programmatic changes so that the scroll handler and updateTrackBarRange ignore
' them.
Partial Public Class frmSetupPaper
	Inherits frmChild

		' // Trackbarの最小値、最大値を範囲に合わせて再設定
		Private Sub updateTrackBarRange()
			Dim pRightMax As Double = 0
			Dim pBottomMax As Double = 0

			If (Not gInitialized) Then Return
			If gUpdating Then Return

			' While this flag is set, the scroll handler and this method return at once, so the
			' Value changes below do not feed back into them.
			gUpdating = True

			' A zero count would divide by zero below, so the method returns early and clears the
			' flag first so later updates are not blocked.
			If countHorizontal <= 0 OrElse countVertical <= 0 Then
				gUpdating = False
				Return
			End If

			' Maxima are widened first so that assigning Value below cannot fall outside an older,
			' smaller range, which makes a TrackBar throw.
			trbLabelWidth.Maximum = 10000
			trbLabelHeight.Maximum = 10000
			trbLeftMargin.Maximum = 10000
			trbRightMargin.Maximum = 10000
			trbTopMargin.Maximum = 10000
			trbBottomMargin.Maximum = 10000
			trbHorizontalSpace.Maximum = 10000
			trbVerticalSpace.Maximum = 10000

			' // ラベルの幅・高さを修正
			If (marginLeft + labelWidth * countHorizontal > gPaperWidth) Then
				' The width is refitted to what the left margin and gaps leave. For example, paper
				' 210, left 10, gap 5 and 3 columns give (210-10-10)/3 = 63.33, and the right
				' margin becomes 0.
				labelWidth = Math.Max(0, Math.Round((gPaperWidth - marginLeft - marginHorizontal * (countHorizontal - 1)) / countHorizontal, 2))
				trbLabelWidth.Value = labelWidth * 10
				txtLabelWidth.Text = labelWidth.ToString()

				marginRight = 0
				trbRightMargin.Value = marginRight * 10
				txtRightMargin.Text = marginRight.ToString()
			End If

			If (marginTop + labelHeight * countVertical > gPaperHeight) Then
				labelHeight = Math.Max(0, Math.Round((gPaperHeight - marginTop - marginVertical * (countVertical - 1)) / countVertical, 2))
				trbLabelHeight.Value = labelHeight * 10
				txtLabelHeight.Text = labelHeight.ToString()

				marginBottom = 0
				trbBottomMargin.Value = marginBottom * 10
				txtBottomMargin.Text = marginBottom.ToString()
			End If

			' This is the paper width left over after the labels, shared by both side margins and
			' the gaps.
			pRightMax = gPaperWidth - labelWidth * countHorizontal

			pBottomMax = gPaperHeight - labelHeight * countVertical

			' // レンジ設定
			trbLeftMargin.Maximum = 10 * (pRightMax - marginHorizontal * (countHorizontal - 1))
			' For example, paper 210, three labels of 60 and a gap of 5 give a leftover of 30, so
			' each side margin may reach (30-10)*10 = 200 tenths.
			trbRightMargin.Maximum = 10 * (pRightMax - marginHorizontal * (countHorizontal - 1))

			' A single column has no gap, so the range collapses to 0.
			If countHorizontal <= 1 Then
				trbHorizontalSpace.Maximum = 0
			Else
				trbHorizontalSpace.Maximum = 10 * (pRightMax - marginLeft) / (countHorizontal - 1)
			End If

			trbTopMargin.Maximum = 10 * (pBottomMax - marginVertical * (countVertical - 1))
			trbBottomMargin.Maximum = 10 * (pBottomMax - marginVertical * (countVertical - 1))

			If countVertical <= 1 Then
				trbVerticalSpace.Maximum = 0
			Else
				trbVerticalSpace.Maximum = 10 * (pBottomMax - marginTop) / (countVertical - 1)
			End If

			' // ラベル幅、ラベル高さ
			If countHorizontal <= 1 Then
				trbLabelWidth.Maximum = 10 * (gPaperWidth - marginLeft)
			Else
				' Assigning a Double to an Integer Maximum rounds, so an inexact quotient is
				' floored. For example, 2000/3 gives 666 rather than 667, keeping the labels
				' within the paper.
				If (10 * (gPaperWidth - marginLeft)) Mod countHorizontal = 0 Then
					trbLabelWidth.Maximum = 10 * (gPaperWidth - marginLeft) / countHorizontal
				Else
					trbLabelWidth.Maximum = Math.Floor(10 * (gPaperWidth - marginLeft) / countHorizontal)
				End If
			End If

			If countVertical <= 1 Then
				trbLabelHeight.Maximum = 10 * (gPaperHeight - marginTop)
			Else
				If (10 * (gPaperHeight - marginTop)) Mod countVertical = 0 Then
					trbLabelHeight.Maximum = 10 * (gPaperHeight - marginTop) / countVertical
				Else
					trbLabelHeight.Maximum = Math.Floor(10 * (gPaperHeight - marginTop) / countVertical)
				End If
			End If

			trbLabelWidth.Minimum = 0
			trbLabelHeight.Minimum = 0
			trbHorizontalSpace.Minimum = 0
			trbLeftMargin.Minimum = 0
			trbRightMargin.Minimum = 0
			trbVerticalSpace.Minimum = 0
			trbTopMargin.Minimum = 0
			trbBottomMargin.Minimum = 0

			' Two right-margin boxes overlap, and txtRightMargin0 (set to 0 in initForm) is shown
			' when the margin is negative or the gap trackbar is at its limit.
			If marginRight < 0 OrElse trbHorizontalSpace.Value = trbHorizontalSpace.Maximum Then
				txtRightMargin0.BringToFront()
			Else
				txtRightMargin.BringToFront()
			End If

			If marginBottom < 0 OrElse trbVerticalSpace.Value = trbVerticalSpace.Maximum Then
				txtBottomMargin0.BringToFront()
			Else
				txtBottomMargin.BringToFront()
			End If

			gUpdating = False

		End Sub

		Private Sub initForm()

			Dim i As Integer = -1

			' The list must be filled before the stored paper ID can be matched. If no ID matches,
			' the selection stays unchanged.
			loadSheetSpecs()

			i = PrintCurrentPaper

			If PrintCurrentPaper >= 0 Then
				For Each s As SheetSpec In cmbSpecList.Items
					If s.ID = i Then
						cmbSpecList.SelectedItem = s
						Exit For
					End If
				Next
			End If

			If gUpdating Then Return

			gUpdating = True

			txtLabelWidth.Text = 1
			txtLabelHeight.Text = 1
			txtLeftMargin.Text = 1
			txtRightMargin.Text = 1
			txtTopMargin.Text = 1
			txtBottomMargin.Text = 1
			txtHorizontalSpace.Text = 1
			txtVerticalSpace.Text = 1

			txtRightMargin0.Text = 1
			txtBottomMargin0.Text = 1

			txtRightMargin0.Text = 0
			txtBottomMargin0.Text = 0

			lblCurrentPaper.Text = cmbSpecList.Text

			' Maxima are widened before the Values are set, for the same reason as in
			' updateTrackBarRange.
			trbLabelWidth.Maximum = 10000
			trbLabelHeight.Maximum = 10000
			trbLeftMargin.Maximum = 10000
			trbRightMargin.Maximum = 10000
			trbTopMargin.Maximum = 10000
			trbBottomMargin.Maximum = 10000
			trbHorizontalSpace.Maximum = 10000
			trbVerticalSpace.Maximum = 10000

			cmbHorizontalCount.Text = PrintHorizontalCount
			cmbVerticalCount.Text = PrintVerticalCount

			' Label size is derived from a fixed 210 by 297 area. For example, 2 columns, gap 5
			' and margins 10 and 10 give (210-5-20)*10/2 = 925 tenths.
			trbLabelWidth.Value = (210 - (PrintHorizontalSpace * (PrintHorizontalCount - 1)) - PrintLeftMargin - PrintRightMargin) * 10 / PrintHorizontalCount
			trbLabelHeight.Value = (297 - (PrintVerticalSpace * (PrintVerticalCount - 1)) - PrintTopMargin - PrintBottomMargin) * 10 / PrintVerticalCount
			trbLeftMargin.Value = PrintLeftMargin * 10
			trbRightMargin.Value = PrintRightMargin * 10
			trbTopMargin.Value = PrintTopMargin * 10
			trbBottomMargin.Value = PrintBottomMargin * 10
			trbHorizontalSpace.Value = PrintHorizontalSpace * 10
			trbVerticalSpace.Value = PrintVerticalSpace * 10

			' The text boxes show the same width and height in whole units, rounded to two
			' decimals.
			txtLabelWidth.Text = Math.Round((210 - (PrintHorizontalSpace * (PrintHorizontalCount - 1)) - PrintLeftMargin - PrintRightMargin) / PrintHorizontalCount, 2)
			txtLabelHeight.Text = Math.Round((297 - (PrintVerticalSpace * (PrintVerticalCount - 1)) - PrintTopMargin - PrintBottomMargin) / PrintVerticalCount, 2)
			txtLeftMargin.Text = PrintLeftMargin
			txtRightMargin.Text = PrintRightMargin
			txtTopMargin.Text = PrintTopMargin
			txtBottomMargin.Text = PrintBottomMargin
			txtHorizontalSpace.Text = PrintHorizontalSpace
			txtVerticalSpace.Text = PrintVerticalSpace

			gUpdating = False
			' This is set only after seeding, because updateTrackBarRange does nothing until the
			' form is initialized.
			gInitialized = True

			If PrintCurrentPaper < 0 Then cmbSpecList.SelectedIndex = 0

			updateControls(Nothing)

			' Ranges are recomputed after updateControls, so they are based on whatever it leaves
			' in the layout fields.
			updateTrackBarRange()

			ActiveControl = cmbSpecList
		End Sub

		''' <summary>
		''' One handler serves all eight trackbars, picks the matching text box by sender and writes
		''' the value divided by 10, so 925 shows as 92.5.
		''' </summary>
		Private Sub trbHorizontalSpace_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trbHorizontalSpace.Scroll, trbVerticalSpace.Scroll, trbLabelHeight.Scroll, trbLabelWidth.Scroll, trbBottomMargin.Scroll, trbRightMargin.Scroll, trbTopMargin.Scroll, trbLeftMargin.Scroll

			If gUpdating Then Return

			' Preset specs ignore scrolling, so their text boxes keep their values.
			If spec IsNot Nothing AndAlso spec.Preset Then
				Return
			End If

			TextChangeFlg = True

			If sender Is trbHorizontalSpace Then
				txtHorizontalSpace.Text = trbHorizontalSpace.Value / 10
			ElseIf sender Is trbVerticalSpace Then
				txtVerticalSpace.Text = trbVerticalSpace.Value / 10
			ElseIf sender Is trbLeftMargin Then
				txtLeftMargin.Text = trbLeftMargin.Value / 10
			ElseIf sender Is trbTopMargin Then
				txtTopMargin.Text = trbTopMargin.Value / 10
			ElseIf sender Is trbRightMargin Then
				txtRightMargin.Text = trbRightMargin.Value / 10
			ElseIf sender Is trbBottomMargin Then
				txtBottomMargin.Text = trbBottomMargin.Value / 10
			ElseIf sender Is trbLabelWidth Then
				txtLabelWidth.Text = trbLabelWidth.Value / 10
			ElseIf sender Is trbLabelHeight Then
				txtLabelHeight.Text = trbLabelHeight.Value / 10
			End If
		End Sub

	End Class
