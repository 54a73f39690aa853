<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreview
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.flpLabels = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'flpLabels
        '
        Me.flpLabels.AutoScroll = True
        Me.flpLabels.BackColor = System.Drawing.Color.DarkGray
        Me.flpLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpLabels.Name = "flpLabels"
        '
        'frmPreview
        '
        Me.ClientSize = New System.Drawing.Size(740, 560)
        Me.Controls.Add(Me.flpLabels)
        Me.Name = "frmPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "プレビュー"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents flpLabels As System.Windows.Forms.FlowLayoutPanel
End Class
