' Drives the event side of a label-sheet setup form. Edits are tracked in one dirty flag,
' TextChangeFlg: text boxes raise it through their Modified state, and the two count combo boxes
' raise it by comparing against stored indices. A fixed-size content panel, pnlBase, scrolls
' inside a viewport panel, pnlBaseBack, by means of two scroll bars. Load connects to the
' database, initialises the form and moves pnlBase into the viewport. Shown then tags the
' controls, snapshots the combo indices and clears the flag, so that setup work does not count as
' user edits.
Option Explicit On
Imports LabelPrintType12WithMember.Utilities

Partial Public Class frmSetupPaper
    Inherits frmChild

    Private Property SpecList() As SheetSpec()
        Get
            ' Lazily replaces Nothing with an empty array, so callers never get Nothing from the
            ' getter.
            If _specList Is Nothing Then
                _specList = New SheetSpec() {}
            End If
            Return _specList
        End Get
        Set(ByVal value As SheetSpec())
            _specList = value
        End Set
    End Property

    Private Sub frmSetupPaper_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ControlTagSetting()
        ComboBoxTextChangeChack()
        ' Cleared last, because the tagging and snapshot steps above must not leave the form
        ' looking edited.
        TextChangeFlg = False
    End Sub

    Private Sub TextBox_ModifiedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles txtLabelWidth.ModifiedChanged, txtLabelHeight.ModifiedChanged, _
      txtLeftMargin.ModifiedChanged, txtTopMargin.ModifiedChanged, txtRightMargin.ModifiedChanged, txtBottomMargin.ModifiedChanged, _
      txtHorizontalSpace.ModifiedChanged, txtVerticalSpace.ModifiedChanged, _
      txtSpecName.ModifiedChanged, txtSpecName.ModifiedChanged
        Try
            ' Sender is late-bound. ModifiedChanged also fires when TextModifiedReset sets
            ' Modified back to False, so the flag is only ever raised here and never cleared.
            If sender.Modified = True Then TextChangeFlg = True
        Catch ex As Exception
            Console.WriteLine("TextBox_ModifiedChanged:" + vbCrLf + ex.Message)
        End Try
    End Sub

    Private Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
           cmbHorizontalCount.SelectedIndexChanged, _
           cmbVerticalCount.SelectedIndexChanged
        Try
            ' This relies on the tags assigned in ControlTagSetting during Shown.
            Select Case sender.tag
                Case mTypeControlTag.cmbHorizontalCount
                    ' Compares against the index snapshot. For example, a stored index of 2 and a
                    ' new pick of 3 raises the flag and stores 3. Picking 2 again afterwards still
                    ' leaves the flag raised.
                    If mComboBoxValueHori <> cmbHorizontalCount.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueHori = cmbHorizontalCount.SelectedIndex
                    End If
                Case mTypeControlTag.cmbVerticalCount
                    If mComboBoxValueVert <> cmbVerticalCount.SelectedIndex Then
                        TextChangeFlg = True
                        mComboBoxValueVert = cmbVerticalCount.SelectedIndex
                    End If
            End Select
        Catch ex As Exception
            Console.WriteLine("ComboBox_SelectedIndexChanged:" + vbCrLf + ex.Message)
        End Try
    End Sub

    Private Sub frmSetupPaper_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Dim wScrollMaxV As Integer
        Dim wScrollMaxH As Integer
        ' pnlBase has a fixed content size. The "Normal" size is the form size at which the
        ' viewport shows all of it; the differences (121 high, 179 wide) are the form chrome
        ' around the viewport.
        Dim basePanelSize As Size = New Size(981, 755)
        Dim basePanelSize_Normal As Size = New Size(1160, 876)
        ' The scroll range is the hidden content. For example, a 600-pixel bar gives a maximum of
        ' 155 and a LargeChange of 155/5 = 31 after rounding to Integer.
        wScrollMaxV = basePanelSize.Height - vscrBase.Height
        If wScrollMaxV > 0 Then
            vscrBase.Minimum = 0
            vscrBase.Maximum = wScrollMaxV
            vscrBase.LargeChange = wScrollMaxV / 5
        End If
        vscrBase.Visible = (wScrollMaxV > 0)

        wScrollMaxH = basePanelSize.Width - hscrBase.Width
        If wScrollMaxH > 0 Then
            hscrBase.Minimum = 0
            hscrBase.Maximum = wScrollMaxH
            hscrBase.LargeChange = wScrollMaxH / 5
        End If
        hscrBase.Visible = (wScrollMaxH > 0)

        ' A visible horizontal bar eats into height, so the viewport height is refitted and the
        ' vertical range recomputed. The width block below does the same for a visible vertical
        ' bar.
        If hscrBase.Visible = True Then
            pnlBaseBack.Height = Me.Height - (basePanelSize_Normal.Height - basePanelSize.Height)
            vscrBase.Height = pnlBaseBack.Height

            wScrollMaxV = basePanelSize.Height - vscrBase.Height
            If wScrollMaxV > 0 Then
                vscrBase.Minimum = 0
                vscrBase.Maximum = wScrollMaxV
                vscrBase.LargeChange = wScrollMaxV / 5
            End If
            vscrBase.Visible = (wScrollMaxV > 0)
        End If

        If vscrBase.Visible = True Then
            pnlBaseBack.Width = Me.Width - (basePanelSize_Normal.Width - basePanelSize.Width)
            hscrBase.Width = pnlBaseBack.Width
            wScrollMaxH = basePanelSize.Width - hscrBase.Width
            If wScrollMaxH > 0 Then
                hscrBase.Minimum = 0
                hscrBase.Maximum = wScrollMaxH
                hscrBase.LargeChange = wScrollMaxH / 5
            End If
            hscrBase.Visible = (wScrollMaxH > 0)
        End If

        ' Overrides the fifths set above. With a LargeChange of 1, WinForms lets Value reach
        ' Maximum, so the content can scroll by exactly the hidden pixel count.
        vscrBase.LargeChange = 1
        hscrBase.LargeChange = 1
        '以下、画面の初期位置をスクロール可能範囲の左上に合わせる処理
        vscrBase.Left = pnlBaseBack.Right
        hscrBase.Top = pnlBaseBack.Bottom
        ' Resetting to 0 raises ValueChanged when the value differs, which moves pnlBase back to
        ' the top-left of the viewport.
        vscrBase.Value = 0
        hscrBase.Value = 0

        Console.WriteLine("{0}", Me.Size.ToString + " # " + pnlBase.Bounds.ToString + " # " + pnlBaseBack.Bounds.ToString + " # " + vscrBase.Height.ToString + " # " + vscrBase.Maximum.ToString)

    End Sub

    Private Sub vscrMaster_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles vscrBase.ValueChanged
        ' Negative offset: scrolling down by n pixels shifts the content up by n inside
        ' pnlBaseBack.
        pnlBase.Top = 0 - vscrBase.Value
    End Sub

    Private Sub hscrMaster_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles hscrBase.ValueChanged
        pnlBase.Left = 0 - hscrBase.Value
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' startEditNew is true only while the selection is cleared and focus moves to the name
        ' box.
        startEditNew = True
        cmbSpecList.SelectedIndex = -1
        Me.ActiveControl = txtSpecName
        txtSpecName.SelectAll()
        startEditNew = False
        ' The blank form is marked unmodified so that it does not count as an edit.
        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim wSpecList As SheetSpec = Nothing

        If MessageBox.Show("「 " + txtSpecName.Text + " 」を削除しますか？", SoftwareName, MessageBoxButtons.YesNo) <> Windows.Forms.DialogResult.Yes Then Return

        If cmbSpecList.SelectedItem IsNot Nothing AndAlso TypeOf cmbSpecList.SelectedItem Is SheetSpec Then
            wSpecList = DirectCast(cmbSpecList.SelectedItem, SheetSpec)
        End If

        ' Preset specs are never deleted; the confirmation still ends with the selection reset
        ' below.
        If wSpecList IsNot Nothing AndAlso wSpecList.Preset = False Then
            deleteSheetSpec(wSpecList)
            ResetForms()
            ' Reads the ID from the local reference, which is still held after deletion and the
            ' form reset. The current paper is cleared to -1 when it was the deleted spec.
            If PrintCurrentPaper = wSpecList.ID Then PrintCurrentPaper = -1
        End If

        If cmbSpecList.Items.Count > 0 Then
            cmbSpecList.SelectedIndex = 0
        End If

        Me.ActiveControl = cmbSpecList
        TextModifiedReset()
        TextChangeFlg = False
    End Sub

    Private Sub frmSetupPaper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wLoc As Point

        mobjDBM.DBConnect(DBManager.ConType.Last, Nothing, False)

        initForm()
        ' Controls.Contains checks direct children only, so the move into the viewport happens
        ' once. Later reloads find pnlBase already moved and skip it.
        If Me.Controls.Contains(pnlBase) Then
            pnlBaseBack.Controls.Add(pnlBase)
            pnlBase.Location = New Point(0, 0)
        End If
    End Sub

    Public Overrides Function ResetContent() As Boolean
        Dim blnRet As Boolean = False
        Try

            ' Closes the connection that the rerun Load handler below reopens.
            If mobjDBM IsNot Nothing Then
                mobjDBM.DBClose()
            End If

            frmSetupPaper_Load(Me, New EventArgs)
            blnRet = True

        Catch ex As Exception
        End Try
        ' Returns True only when no exception occurred; any exception is swallowed and gives
        ' False.
        Return blnRet
    End Function

    Private Sub pctPreview_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pctPreview.Paint
        ' The preview is drawn with the picture box's paint graphics on every repaint.
        printAddressLabelPage(e)
    End Sub

    Private Sub ControlTagSetting()
        ' Enum tags let the shared combo handler tell its senders apart with Select Case.
        txtLabelWidth.Tag = mTypeControlTag.txtLabelWidth
        txtLabelHeight.Tag = mTypeControlTag.txtLabelHeight
        txtLeftMargin.Tag = mTypeControlTag.txtLeftMargin
        txtTopMargin.Tag = mTypeControlTag.txtTopMargin
        txtRightMargin.Tag = mTypeControlTag.txtRightMargin
        txtBottomMargin.Tag = mTypeControlTag.txtBottomMargin
        txtHorizontalSpace.Tag = mTypeControlTag.txtHorizontalSpace
        txtVerticalSpace.Tag = mTypeControlTag.txtVerticalSpace
        cmbHorizontalCount.Tag = mTypeControlTag.cmbHorizontalCount
        cmbVerticalCount.Tag = mTypeControlTag.cmbVerticalCount
    End Sub

    Private Sub ComboBoxTextChangeChack()
        mComboBoxValueHori = cmbHorizontalCount.SelectedIndex
        mComboBoxValueVert = cmbVerticalCount.SelectedIndex
    End Sub


    ''' <summary>
    ''' Only the eight measurement boxes are reset; txtSpecName keeps its Modified state.
    ''' </summary>
    Private Sub TextModifiedReset()
        txtLabelWidth.Modified = False
        txtLabelHeight.Modified = False

        txtLeftMargin.Modified = False
        txtTopMargin.Modified = False
        txtRightMargin.Modified = False
        txtBottomMargin.Modified = False

        txtHorizontalSpace.Modified = False
        txtVerticalSpace.Modified = False
    End Sub
End Class
