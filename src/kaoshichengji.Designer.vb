<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class kaoshichengji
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(kaoshichengji))
        Me.dangqiankaociLabel = New System.Windows.Forms.Label
        Me.kaishishijianLabel = New System.Windows.Forms.Label
        Me.zhengqueshitiLabel = New System.Windows.Forms.Label
        Me.cuowushitiLabel = New System.Windows.Forms.Label
        Me.tiaoguoshitiLabel = New System.Windows.Forms.Label
        Me.tijiaoshijianLabel = New System.Windows.Forms.Label
        Me.shitishuliangLabel = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.shitileixingLabel = New System.Windows.Forms.Label
        Me.chutimushiLabel = New System.Windows.Forms.Label
        Me.wanchengshitiLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'dangqiankaociLabel
        '
        Me.dangqiankaociLabel.AutoSize = True
        Me.dangqiankaociLabel.Location = New System.Drawing.Point(8, 9)
        Me.dangqiankaociLabel.Name = "dangqiankaociLabel"
        Me.dangqiankaociLabel.Size = New System.Drawing.Size(59, 12)
        Me.dangqiankaociLabel.TabIndex = 0
        Me.dangqiankaociLabel.Text = "当前考次:"
        '
        'kaishishijianLabel
        '
        Me.kaishishijianLabel.AutoSize = True
        Me.kaishishijianLabel.Location = New System.Drawing.Point(8, 30)
        Me.kaishishijianLabel.Name = "kaishishijianLabel"
        Me.kaishishijianLabel.Size = New System.Drawing.Size(59, 12)
        Me.kaishishijianLabel.TabIndex = 1
        Me.kaishishijianLabel.Text = "开始时间:"
        '
        'zhengqueshitiLabel
        '
        Me.zhengqueshitiLabel.AutoSize = True
        Me.zhengqueshitiLabel.Location = New System.Drawing.Point(8, 51)
        Me.zhengqueshitiLabel.Name = "zhengqueshitiLabel"
        Me.zhengqueshitiLabel.Size = New System.Drawing.Size(59, 12)
        Me.zhengqueshitiLabel.TabIndex = 2
        Me.zhengqueshitiLabel.Text = "正确试题:"
        '
        'cuowushitiLabel
        '
        Me.cuowushitiLabel.AutoSize = True
        Me.cuowushitiLabel.Location = New System.Drawing.Point(8, 72)
        Me.cuowushitiLabel.Name = "cuowushitiLabel"
        Me.cuowushitiLabel.Size = New System.Drawing.Size(59, 12)
        Me.cuowushitiLabel.TabIndex = 3
        Me.cuowushitiLabel.Text = "错误试题:"
        '
        'tiaoguoshitiLabel
        '
        Me.tiaoguoshitiLabel.AutoSize = True
        Me.tiaoguoshitiLabel.Location = New System.Drawing.Point(8, 93)
        Me.tiaoguoshitiLabel.Name = "tiaoguoshitiLabel"
        Me.tiaoguoshitiLabel.Size = New System.Drawing.Size(59, 12)
        Me.tiaoguoshitiLabel.TabIndex = 4
        Me.tiaoguoshitiLabel.Text = "跳过试题:"
        '
        'tijiaoshijianLabel
        '
        Me.tijiaoshijianLabel.AutoSize = True
        Me.tijiaoshijianLabel.Location = New System.Drawing.Point(8, 135)
        Me.tijiaoshijianLabel.Name = "tijiaoshijianLabel"
        Me.tijiaoshijianLabel.Size = New System.Drawing.Size(59, 12)
        Me.tijiaoshijianLabel.TabIndex = 5
        Me.tijiaoshijianLabel.Text = "提交时间:"
        '
        'shitishuliangLabel
        '
        Me.shitishuliangLabel.AutoSize = True
        Me.shitishuliangLabel.Location = New System.Drawing.Point(8, 156)
        Me.shitishuliangLabel.Name = "shitishuliangLabel"
        Me.shitishuliangLabel.Size = New System.Drawing.Size(59, 12)
        Me.shitishuliangLabel.TabIndex = 6
        Me.shitishuliangLabel.Text = "试题数量:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(105, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "关闭"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'shitileixingLabel
        '
        Me.shitileixingLabel.AutoSize = True
        Me.shitileixingLabel.Location = New System.Drawing.Point(8, 177)
        Me.shitileixingLabel.Name = "shitileixingLabel"
        Me.shitileixingLabel.Size = New System.Drawing.Size(59, 12)
        Me.shitileixingLabel.TabIndex = 11
        Me.shitileixingLabel.Text = "试题类型:"
        '
        'chutimushiLabel
        '
        Me.chutimushiLabel.AutoSize = True
        Me.chutimushiLabel.Location = New System.Drawing.Point(8, 198)
        Me.chutimushiLabel.Name = "chutimushiLabel"
        Me.chutimushiLabel.Size = New System.Drawing.Size(59, 12)
        Me.chutimushiLabel.TabIndex = 12
        Me.chutimushiLabel.Text = "出题模式:"
        '
        'wanchengshitiLabel
        '
        Me.wanchengshitiLabel.AutoSize = True
        Me.wanchengshitiLabel.Location = New System.Drawing.Point(8, 114)
        Me.wanchengshitiLabel.Name = "wanchengshitiLabel"
        Me.wanchengshitiLabel.Size = New System.Drawing.Size(59, 12)
        Me.wanchengshitiLabel.TabIndex = 13
        Me.wanchengshitiLabel.Text = "完成试题:"
        '
        'kaoshichengji
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 259)
        Me.Controls.Add(Me.wanchengshitiLabel)
        Me.Controls.Add(Me.chutimushiLabel)
        Me.Controls.Add(Me.shitileixingLabel)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.shitishuliangLabel)
        Me.Controls.Add(Me.tijiaoshijianLabel)
        Me.Controls.Add(Me.tiaoguoshitiLabel)
        Me.Controls.Add(Me.cuowushitiLabel)
        Me.Controls.Add(Me.zhengqueshitiLabel)
        Me.Controls.Add(Me.kaishishijianLabel)
        Me.Controls.Add(Me.dangqiankaociLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "kaoshichengji"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "本次机考成绩"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dangqiankaociLabel As System.Windows.Forms.Label
    Friend WithEvents kaishishijianLabel As System.Windows.Forms.Label
    Friend WithEvents zhengqueshitiLabel As System.Windows.Forms.Label
    Friend WithEvents cuowushitiLabel As System.Windows.Forms.Label
    Friend WithEvents tiaoguoshitiLabel As System.Windows.Forms.Label
    Friend WithEvents tijiaoshijianLabel As System.Windows.Forms.Label
    Friend WithEvents shitishuliangLabel As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents shitileixingLabel As System.Windows.Forms.Label
    Friend WithEvents chutimushiLabel As System.Windows.Forms.Label
    Friend WithEvents wanchengshitiLabel As System.Windows.Forms.Label
End Class
