<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProgress
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意:  以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PicProgress = New System.Windows.Forms.PictureBox
        Me.PBProgress = New System.Windows.Forms.ProgressBar
        CType(Me.PicProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicProgress
        '
        Me.PicProgress.Location = New System.Drawing.Point(12, 12)
        Me.PicProgress.Name = "PicProgress"
        Me.PicProgress.Size = New System.Drawing.Size(32, 32)
        Me.PicProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProgress.TabIndex = 0
        Me.PicProgress.TabStop = False
        '
        'PBProgress
        '
        Me.PBProgress.Location = New System.Drawing.Point(56, 17)
        Me.PBProgress.Name = "PBProgress"
        Me.PBProgress.Size = New System.Drawing.Size(260, 22)
        Me.PBProgress.TabIndex = 1
        '
        'FrmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(330, 56)
        Me.Controls.Add(Me.PBProgress)
        Me.Controls.Add(Me.PicProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProgress"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "正在优化，请稍候……"
        CType(Me.PicProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PicProgress As System.Windows.Forms.PictureBox
    Friend WithEvents PBProgress As System.Windows.Forms.ProgressBar

End Class
