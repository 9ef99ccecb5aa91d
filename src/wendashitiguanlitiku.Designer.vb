<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class wendashitiguanlitiku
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(wendashitiguanlitiku))
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Me.wendacankaodaanTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.wendashitiListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.shitishuliangLabel = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.wendanneirongTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tikuzhongliangLabel = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'wendacankaodaanTextBox
        '
        Me.wendacankaodaanTextBox.Location = New System.Drawing.Point(83, 74)
        Me.wendacankaodaanTextBox.Multiline = True
        Me.wendacankaodaanTextBox.Name = "wendacankaodaanTextBox"
        Me.wendacankaodaanTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.wendacankaodaanTextBox.Size = New System.Drawing.Size(539, 77)
        Me.wendacankaodaanTextBox.TabIndex = 10
        Me.wendacankaodaanTextBox.Text = resources.GetString("wendacankaodaanTextBox.Text")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 12)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "参考答案:"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(454, 159)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 8
        Me.Button6.Text = "全部删除"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'wendashitiListView
        '
        Me.wendashitiListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.wendashitiListView.FullRowSelect = True
        Me.wendashitiListView.GridLines = True
        Me.wendashitiListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.wendashitiListView.Location = New System.Drawing.Point(15, 15)
        Me.wendashitiListView.Name = "wendashitiListView"
        Me.wendashitiListView.Size = New System.Drawing.Size(630, 235)
        Me.wendashitiListView.TabIndex = 6
        Me.wendashitiListView.UseCompatibleStateImageBehavior = False
        Me.wendashitiListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "编号"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "题号"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "问答内容"
        Me.ColumnHeader3.Width = 250
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "参考答案"
        Me.ColumnHeader4.Width = 255
        '
        'shitishuliangLabel
        '
        Me.shitishuliangLabel.Location = New System.Drawing.Point(17, 464)
        Me.shitishuliangLabel.Name = "shitishuliangLabel"
        Me.shitishuliangLabel.Size = New System.Drawing.Size(110, 15)
        Me.shitishuliangLabel.TabIndex = 8
        Me.shitishuliangLabel.Text = "试题数量:"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(379, 159)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "删除指定"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.wendacankaodaanTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.wendanneirongTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 263)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(628, 195)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "试题输入"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(529, 159)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "离开题库"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(154, 159)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "修正内容"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(79, 159)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "清空内容"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(4, 159)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "加入题库"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'wendanneirongTextBox
        '
        Me.wendanneirongTextBox.Location = New System.Drawing.Point(83, 17)
        Me.wendanneirongTextBox.Multiline = True
        Me.wendanneirongTextBox.Name = "wendanneirongTextBox"
        Me.wendanneirongTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.wendanneirongTextBox.Size = New System.Drawing.Size(539, 38)
        Me.wendanneirongTextBox.TabIndex = 2
        Me.wendanneirongTextBox.Text = "全面发展教育与""个人全面发展""之间的区别和联系"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "试题内容:"
        '
        'tikuzhongliangLabel
        '
        Me.tikuzhongliangLabel.Location = New System.Drawing.Point(135, 464)
        Me.tikuzhongliangLabel.Name = "tikuzhongliangLabel"
        Me.tikuzhongliangLabel.Size = New System.Drawing.Size(110, 15)
        Me.tikuzhongliangLabel.TabIndex = 79
        Me.tikuzhongliangLabel.Text = "题库总量:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(229, 159)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "题库首行"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(304, 159)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 80
        Me.Button8.Text = "题库尾行"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'wendashitiguanlitiku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(659, 488)
        Me.Controls.Add(Me.tikuzhongliangLabel)
        Me.Controls.Add(Me.wendashitiListView)
        Me.Controls.Add(Me.shitishuliangLabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "wendashitiguanlitiku"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "问答试题管理题库"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents wendacankaodaanTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents wendashitiListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents shitishuliangLabel As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents wendanneirongTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents tikuzhongliangLabel As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
