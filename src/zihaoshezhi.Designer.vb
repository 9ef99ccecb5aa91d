<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class zihaoshezhi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(zihaoshezhi))
        Me.Label1 = New System.Windows.Forms.Label
        Me.zihaoxuanzeComboBox1 = New System.Windows.Forms.ComboBox
        Me.zihaoyulanLabel = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.xuandingLabel = New System.Windows.Forms.Label
        Me.morenzihaoLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "字号选择"
        '
        'zihaoxuanzeComboBox1
        '
        Me.zihaoxuanzeComboBox1.FormattingEnabled = True
        Me.zihaoxuanzeComboBox1.Location = New System.Drawing.Point(85, 14)
        Me.zihaoxuanzeComboBox1.Name = "zihaoxuanzeComboBox1"
        Me.zihaoxuanzeComboBox1.Size = New System.Drawing.Size(107, 20)
        Me.zihaoxuanzeComboBox1.TabIndex = 1
        '
        'zihaoyulanLabel
        '
        Me.zihaoyulanLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.zihaoyulanLabel.Location = New System.Drawing.Point(26, 49)
        Me.zihaoyulanLabel.Name = "zihaoyulanLabel"
        Me.zihaoyulanLabel.Size = New System.Drawing.Size(180, 62)
        Me.zihaoyulanLabel.TabIndex = 2
        Me.zihaoyulanLabel.Text = "字号预览"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 119)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "保存设置"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(80, 119)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "默认设置"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(145, 119)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(65, 23)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "离开设置"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'xuandingLabel
        '
        Me.xuandingLabel.Location = New System.Drawing.Point(14, 151)
        Me.xuandingLabel.Name = "xuandingLabel"
        Me.xuandingLabel.Size = New System.Drawing.Size(100, 12)
        Me.xuandingLabel.TabIndex = 7
        Me.xuandingLabel.Text = "选定字号:"
        '
        'morenzihaoLabel
        '
        Me.morenzihaoLabel.Location = New System.Drawing.Point(14, 172)
        Me.morenzihaoLabel.Name = "morenzihaoLabel"
        Me.morenzihaoLabel.Size = New System.Drawing.Size(100, 12)
        Me.morenzihaoLabel.TabIndex = 8
        Me.morenzihaoLabel.Text = "默认字号:"
        '
        'zihaoshezhi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(235, 197)
        Me.Controls.Add(Me.morenzihaoLabel)
        Me.Controls.Add(Me.xuandingLabel)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.zihaoyulanLabel)
        Me.Controls.Add(Me.zihaoxuanzeComboBox1)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "zihaoshezhi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "字号设置"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents zihaoxuanzeComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents zihaoyulanLabel As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents xuandingLabel As System.Windows.Forms.Label
    Friend WithEvents morenzihaoLabel As System.Windows.Forms.Label
End Class
