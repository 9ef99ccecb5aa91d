<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mingcijieshiguanlitiku
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mingcijieshiguanlitiku))
        Me.mingcijieshiListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.cankaodaanTextBox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.mcjsshitineirongTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.shitishuliangLabel = New System.Windows.Forms.Label
        Me.tikuzhongliangLabel = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'mingcijieshiListView
        '
        Me.mingcijieshiListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.mingcijieshiListView.FullRowSelect = True
        Me.mingcijieshiListView.GridLines = True
        Me.mingcijieshiListView.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4})
        Me.mingcijieshiListView.Location = New System.Drawing.Point(15, 15)
        Me.mingcijieshiListView.Name = "mingcijieshiListView"
        Me.mingcijieshiListView.Size = New System.Drawing.Size(613, 140)
        Me.mingcijieshiListView.TabIndex = 3
        Me.mingcijieshiListView.UseCompatibleStateImageBehavior = False
        Me.mingcijieshiListView.View = System.Windows.Forms.View.Details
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
        Me.ColumnHeader3.Text = "名词解释"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "参考答案"
        Me.ColumnHeader4.Width = 285
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.cankaodaanTextBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button6)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.mcjsshitineirongTextBox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(613, 195)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "试题输入"
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(531, 162)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(75, 23)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "离开题库"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'cankaodaanTextBox
        '
        Me.cankaodaanTextBox.Location = New System.Drawing.Point(83, 74)
        Me.cankaodaanTextBox.Multiline = True
        Me.cankaodaanTextBox.Name = "cankaodaanTextBox"
        Me.cankaodaanTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.cankaodaanTextBox.Size = New System.Drawing.Size(523, 77)
        Me.cankaodaanTextBox.TabIndex = 10
        Me.cankaodaanTextBox.Text = "以某种教学理论为指导，以一定的教学实践为基础形成的，教学活动的各个成分按照一定的要求和程序整合" & _
            "而成的、比较固定的和具有典型性的教学实践活动"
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
        Me.Button6.Location = New System.Drawing.Point(456, 162)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(75, 23)
        Me.Button6.TabIndex = 8
        Me.Button6.Text = "全部删除"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(381, 162)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 23)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "删除指定"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(156, 162)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 6
        Me.Button4.Text = "修正内容"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(81, 162)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "清空内容"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(6, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "加入题库"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'mcjsshitineirongTextBox
        '
        Me.mcjsshitineirongTextBox.Location = New System.Drawing.Point(83, 20)
        Me.mcjsshitineirongTextBox.Multiline = True
        Me.mcjsshitineirongTextBox.Name = "mcjsshitineirongTextBox"
        Me.mcjsshitineirongTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.mcjsshitineirongTextBox.Size = New System.Drawing.Size(523, 38)
        Me.mcjsshitineirongTextBox.TabIndex = 2
        Me.mcjsshitineirongTextBox.Text = "教学模式"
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
        'shitishuliangLabel
        '
        Me.shitishuliangLabel.Location = New System.Drawing.Point(15, 365)
        Me.shitishuliangLabel.Name = "shitishuliangLabel"
        Me.shitishuliangLabel.Size = New System.Drawing.Size(110, 15)
        Me.shitishuliangLabel.TabIndex = 5
        Me.shitishuliangLabel.Text = "试题数量:"
        '
        'tikuzhongliangLabel
        '
        Me.tikuzhongliangLabel.Location = New System.Drawing.Point(134, 365)
        Me.tikuzhongliangLabel.Name = "tikuzhongliangLabel"
        Me.tikuzhongliangLabel.Size = New System.Drawing.Size(110, 15)
        Me.tikuzhongliangLabel.TabIndex = 79
        Me.tikuzhongliangLabel.Text = "题库总量:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(231, 162)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 12
        Me.Button3.Text = "题库首行"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(306, 162)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(75, 23)
        Me.Button8.TabIndex = 80
        Me.Button8.Text = "题库尾行"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'mingcijieshiguanlitiku
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(645, 390)
        Me.Controls.Add(Me.tikuzhongliangLabel)
        Me.Controls.Add(Me.mingcijieshiListView)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.shitishuliangLabel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "mingcijieshiguanlitiku"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "名词解释管理题库"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mingcijieshiListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents mcjsshitineirongTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents shitishuliangLabel As System.Windows.Forms.Label
    Friend WithEvents cankaodaanTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents tikuzhongliangLabel As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
