' Handles font-size edits, list selection changes and a missing-paper warning for the label print
' form, and defines a small ID and label-type pair. A valid size, or the automatic entry at index
' 0, is stored in msingleFontSize. Only once a paper is selected is it pushed to every label
' control, and then saved as a setting. Leaving the combo with unparseable text restores the saved
' value.
Imports CustomListView.CustomListView
Imports CustomListView.CustomListViewItem
Imports LabelCreatorLibrary
Partial Public Class frmLabelPrint
    Inherits frmChild

    Private Sub cmbFontSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFontSize.TextChanged
        Dim fontsize As Single = Single.NaN
        ' Index 0 is the automatic entry, stored as -1; other text must parse as a Single, and
        ' text that fails leaves the previous size untouched and skips the rest.
        If cmbFontSize.SelectedIndex = 0 Then
            msingleFontSize = -1.0F
        Else
            If Single.TryParse(cmbFontSize.Text, fontsize) Then
                msingleFontSize = fontsize
            Else
                Return
            End If
        End If
        ' msingleFontSize is already updated here, so the new size is kept even when this returns
        ' early.
        If Not mPrintPaperSelected Then  '' 用紙が選択されていない場合は印刷関係のものは変更しない
            Return
        End If

        alcSample.gBaseFontSize = msingleFontSize
        alcLabel01.gBaseFontSize = msingleFontSize
        alcLabel02.gBaseFontSize = msingleFontSize
        alcLabel03.gBaseFontSize = msingleFontSize
        alcLabel04.gBaseFontSize = msingleFontSize
        alcLabel05.gBaseFontSize = msingleFontSize
        alcLabel06.gBaseFontSize = msingleFontSize
        alcLabel07.gBaseFontSize = msingleFontSize
        alcLabel08.gBaseFontSize = msingleFontSize
        alcLabel09.gBaseFontSize = msingleFontSize
        alcLabel10.gBaseFontSize = msingleFontSize
        alcLabel11.gBaseFontSize = msingleFontSize
        alcLabel12.gBaseFontSize = msingleFontSize

        ' Invalidate makes each control repaint with its new base size.
        alcSample.Invalidate()
        alcLabel01.Invalidate()
        alcLabel02.Invalidate()
        alcLabel03.Invalidate()
        alcLabel04.Invalidate()
        alcLabel05.Invalidate()
        alcLabel06.Invalidate()
        alcLabel07.Invalidate()
        alcLabel08.Invalidate()
        alcLabel09.Invalidate()
        alcLabel10.Invalidate()
        alcLabel11.Invalidate()
        alcLabel12.Invalidate()

        For Each alc As AddressLabelControl In malcSamples
            alc.gBaseFontSize = msingleFontSize
            alc.Invalidate()
        Next

        '' コンボボックス内容の設定の保存
        setSettings(strFontSizeSettingName, CStr(msingleFontSize))

    End Sub

    Private Sub cmbFontSize_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFontSize.Leave
        Dim [single] As Single = Single.NaN

        ' An empty list or the automatic entry is accepted as is; otherwise unparseable text is
        ' replaced by the saved setting, defaulting to 自動, and focus stays on the combo.
        If cmbFontSize.Items.Count > 0 _
        AndAlso cmbFontSize.SelectedIndex <> 0 _
        AndAlso Not Single.TryParse(cmbFontSize.Text, [single]) Then
            cmbFontSize.Text = getSettings(strFontSizeSettingName, "自動")
            Me.ActiveControl = cmbFontSize
        Else
        End If
    End Sub

    Private Sub lsvMemberAll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lsvMemberAll.SelectedIndexChanged, lsvGoodsAll.SelectedIndexChanged
        ' While fDeselecting is set, status updates wait until lsvCurrent has no selected items;
        ' then the flag clears and updates resume.
        If fDeselecting Then
            If lsvCurrent.SelectedIndices.Count > 0 Then
                Exit Sub
            End If
            fDeselecting = False
        End If
        updateControlStatus()
    End Sub

    Public Sub CheckPaperSelected()

        ' The warning appears only when the form has been shown, is visible and still has no paper
        ' selected.
        If Not Me.fShown OrElse Me.mPrintPaperSelected OrElse Not Me.Visible Then
            Exit Sub
        End If

        System.Windows.Forms.MessageBox.Show("用紙が設定されていません。" & vbNewLine & "用紙設定画面で用紙を選択してください。", _
                                              Utilities.SoftwareName, _
                                              MessageBoxButtons.OK)

    End Sub

    Public Enum mTypeDelete
        TypeNotDelete
        TypeDoDelete
    End Enum

    ''' <summary>
    ''' Pairs an ID with a label type; the parameterless constructor gives -1 and TypeUnknown,
    ''' matching the property defaults.
    ''' </summary>
    Private Class InfoId
        Public Sub New()
            ID = -1
            [Type] = mTypeLabel.TypeUnknown
        End Sub

        Public Sub New(ByVal newId As Integer, ByVal newType As mTypeLabel)
            ID = newId
            [Type] = newType
        End Sub

        Property ID As Integer = -1
        Property [Type] As mTypeLabel = mTypeLabel.TypeUnknown
    End Class

    Private Enum mTypeLabel
        TypeUnknown
        TypeAddress
        TypeName
    End Enum

End Class
