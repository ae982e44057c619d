<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSpeedUpApplication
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSpeedUpApplication))
        Me.ButtonSpeedUp = New System.Windows.Forms.Button
        Me.OpenFileDialogSelectFile = New System.Windows.Forms.OpenFileDialog
        Me.ButtonSpeedUpAndRun = New System.Windows.Forms.Button
        Me.ButtonSpeedupFolder = New System.Windows.Forms.Button
        Me.FolderBrowserDialogSelectFolder = New System.Windows.Forms.FolderBrowserDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.LabelHome = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonSpeedUp
        '
        Me.ButtonSpeedUp.Location = New System.Drawing.Point(80, 156)
        Me.ButtonSpeedUp.Name = "ButtonSpeedUp"
        Me.ButtonSpeedUp.Size = New System.Drawing.Size(81, 24)
        Me.ButtonSpeedUp.TabIndex = 0
        Me.ButtonSpeedUp.Text = "优化软件"
        Me.ButtonSpeedUp.UseVisualStyleBackColor = True
        '
        'ButtonSpeedUpAndRun
        '
        Me.ButtonSpeedUpAndRun.Location = New System.Drawing.Point(80, 210)
        Me.ButtonSpeedUpAndRun.Name = "ButtonSpeedUpAndRun"
        Me.ButtonSpeedUpAndRun.Size = New System.Drawing.Size(112, 24)
        Me.ButtonSpeedUpAndRun.TabIndex = 1
        Me.ButtonSpeedUpAndRun.Text = "优化软件并运行"
        Me.ButtonSpeedUpAndRun.UseVisualStyleBackColor = True
        '
        'ButtonSpeedupFolder
        '
        Me.ButtonSpeedupFolder.Location = New System.Drawing.Point(79, 271)
        Me.ButtonSpeedupFolder.Name = "ButtonSpeedupFolder"
        Me.ButtonSpeedupFolder.Size = New System.Drawing.Size(82, 24)
        Me.ButtonSpeedupFolder.TabIndex = 5
        Me.ButtonSpeedupFolder.Text = "优化目录"
        Me.ButtonSpeedupFolder.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(78, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "官方网站："
        '
        'LabelHome
        '
        Me.LabelHome.AutoSize = True
        Me.LabelHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHome.ForeColor = System.Drawing.Color.Green
        Me.LabelHome.Location = New System.Drawing.Point(140, 94)
        Me.LabelHome.Name = "LabelHome"
        Me.LabelHome.Size = New System.Drawing.Size(161, 15)
        Me.LabelHome.TabIndex = 8
        Me.LabelHome.Text = "http://www.renteza.com"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.Location = New System.Drawing.Point(78, 33)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "软件提速精灵"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(78, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(149, 12)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "提升软件启动及运行速度。"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(79, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 12)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "小软件却有大能量！"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(39, 32)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(33, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(78, 139)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(317, 12)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "1.优化指定软件，软件下次启动及运行时速度将得到提升。"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(78, 193)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(317, 12)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "2.优化指定软件并运行，软件的启动及运行速度都会提升。"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(78, 254)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(329, 12)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "3.优化指定目录，目录中的所有软件运行速度都会得到提升。"
        '
        'FormSpeedUpApplication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 345)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelHome)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonSpeedupFolder)
        Me.Controls.Add(Me.ButtonSpeedUpAndRun)
        Me.Controls.Add(Me.ButtonSpeedUp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSpeedUpApplication"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "软件提速精灵"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSpeedUp As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogSelectFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ButtonSpeedUpAndRun As System.Windows.Forms.Button
    Friend WithEvents ButtonSpeedupFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialogSelectFolder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelHome As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
