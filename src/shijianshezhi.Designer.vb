<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class shijianshezhi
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

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(shijianshezhi))
        Me.Label1 = New System.Windows.Forms.Label
        Me.jiaoyukaoshimingchengTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.julikaoshishijianLabel = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.xuandingkaoshishijianLabel = New System.Windows.Forms.Label
        Me.jiaoyukaomingchengLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "教育考试名称:"
        '
        'jiaoyukaoshimingchengTextBox
        '
        Me.jiaoyukaoshimingchengTextBox.Location = New System.Drawing.Point(98, 13)
        Me.jiaoyukaoshimingchengTextBox.Name = "jiaoyukaoshimingchengTextBox"
        Me.jiaoyukaoshimingchengTextBox.Size = New System.Drawing.Size(170, 21)
        Me.jiaoyukaoshimingchengTextBox.TabIndex = 1
        Me.jiaoyukaoshimingchengTextBox.Text = "2019下半年教师资格笔试"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "教育考试时间:"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(98, 46)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(170, 21)
        Me.DateTimePicker1.TabIndex = 3
        '
        'julikaoshishijianLabel
        '
        Me.julikaoshishijianLabel.AutoSize = True
        Me.julikaoshishijianLabel.Location = New System.Drawing.Point(13, 118)
        Me.julikaoshishijianLabel.Name = "julikaoshishijianLabel"
        Me.julikaoshishijianLabel.Size = New System.Drawing.Size(83, 12)
        Me.julikaoshishijianLabel.TabIndex = 4
        Me.julikaoshishijianLabel.Text = "距离考试时间:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 140)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "保存设置"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(77, 140)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "清除设置"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(207, 140)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 23)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "离开设置"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(142, 140)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(65, 23)
        Me.Button4.TabIndex = 8
        Me.Button4.Text = "删除设置"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'xuandingkaoshishijianLabel
        '
        Me.xuandingkaoshishijianLabel.AutoSize = True
        Me.xuandingkaoshishijianLabel.Location = New System.Drawing.Point(13, 97)
        Me.xuandingkaoshishijianLabel.Name = "xuandingkaoshishijianLabel"
        Me.xuandingkaoshishijianLabel.Size = New System.Drawing.Size(83, 12)
        Me.xuandingkaoshishijianLabel.TabIndex = 9
        Me.xuandingkaoshishijianLabel.Text = "选定考试时间:"
        '
        'jiaoyukaomingchengLabel
        '
        Me.jiaoyukaomingchengLabel.AutoSize = True
        Me.jiaoyukaomingchengLabel.Location = New System.Drawing.Point(13, 76)
        Me.jiaoyukaomingchengLabel.Name = "jiaoyukaomingchengLabel"
        Me.jiaoyukaomingchengLabel.Size = New System.Drawing.Size(83, 12)
        Me.jiaoyukaomingchengLabel.TabIndex = 18
        Me.jiaoyukaomingchengLabel.Text = "教育考试名称:"
        '
        'shijianshezhi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 176)
        Me.Controls.Add(Me.jiaoyukaomingchengLabel)
        Me.Controls.Add(Me.xuandingkaoshishijianLabel)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.julikaoshishijianLabel)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.jiaoyukaoshimingchengTextBox)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "shijianshezhi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "时间设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jiaoyukaoshimingchengTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents julikaoshishijianLabel As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents xuandingkaoshishijianLabel As System.Windows.Forms.Label
    Friend WithEvents jiaoyukaomingchengLabel As System.Windows.Forms.Label
End Class
