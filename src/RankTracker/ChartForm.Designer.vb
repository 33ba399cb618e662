Namespace RankTracker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ChartForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ChartGroup = New System.Windows.Forms.GroupBox
        Me.SuspendLayout()
        Me.ChartGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChartGroup.Location = New System.Drawing.Point(0, 0)
        Me.ChartGroup.Name = "gbGraf"
        Me.ChartGroup.Size = New System.Drawing.Size(938, 588)
        Me.ChartGroup.TabIndex = 9
        Me.ChartGroup.TabStop = False
        Me.ChartGroup.Text = "グラフ"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 588)
        Me.Controls.Add(Me.ChartGroup)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChart"
        Me.Text = "frmChart"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents ChartGroup As System.Windows.Forms.GroupBox
End Class
End Namespace
