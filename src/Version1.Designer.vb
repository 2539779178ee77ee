<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Version1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LabelVersionNo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LabelVersionNo
        '
        Me.LabelVersionNo.AutoSize = True
        Me.LabelVersionNo.Location = New System.Drawing.Point(24, 24)
        Me.LabelVersionNo.Name = "LabelVersionNo"
        Me.LabelVersionNo.Size = New System.Drawing.Size(120, 15)
        Me.LabelVersionNo.TabIndex = 0
        '
        'Version1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 72)
        Me.Controls.Add(Me.LabelVersionNo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Version1"
        Me.Text = "Version No"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents LabelVersionNo As System.Windows.Forms.Label
End Class
