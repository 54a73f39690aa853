''' <summary>
''' 設定タブ（ライセンスとデータベースのバックアップ・復元）
''' </summary>
Public Class frmLicense

    ''' <summary>
    ''' Shows a full licence with its key, otherwise the trial days left, rounded up as the start
    ''' shows them.
    ''' </summary>
    Public Overrides Function ResetContent() As Boolean
        Dim blnRet As Boolean = False
        Try
            If Utilities.FullyLicensed Then
                lblLicenseState.Text = "製品ライセンスは認証されています。" & vbCrLf & Utilities.FullLicenseKey
            Else
                lblLicenseState.Text = String.Format("お試し期間は残り {0} 日です。", Math.Ceiling(Utilities.TimeSpanAvailableTrialLicense.TotalDays))
            End If
            txtLicenseKey.Text = ""
            blnRet = True
        Catch ex As Exception
        End Try
        Return blnRet
    End Function

    ''' <summary>
    ''' Registers the typed key as the start does for an expired trial: FullLicensed runs only
    ''' when CheckProductKey accepts the key.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim s As String = txtLicenseKey.Text
        If Utilities.CheckProductKey(s) AndAlso Utilities.FullLicensed(s) Then
            MessageBox.Show("製品ライセンスが認証されました。ご利用ありがとうございます。" & vbCrLf & vbCrLf & Utilities.FullLicenseKey, Utilities.SoftwareName)
            ResetContent()
            ResetForms()
        Else
            MessageBox.Show("製品ライセンスが正しく認証されませんでした。入力内容をご確認下さい。", Utilities.SoftwareName)
        End If
    End Sub

    ''' <summary>
    ''' frmMain creates every tab at Load and disposes none, so the address tab is always an MDI
    ''' sibling here; its DB_Backup and DB_Restore do the work.
    ''' </summary>
    Private Function MemberForm() As frmMember
        Return Me.MdiParent.MdiChildren.OfType(Of frmMember)().First()
    End Function

    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        MemberForm().DB_Backup()
        ResetForms()
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        MemberForm().DB_Restore()
        ResetForms()
    End Sub

End Class
