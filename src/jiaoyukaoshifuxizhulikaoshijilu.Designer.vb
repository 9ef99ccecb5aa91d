<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jiaoyukaoshifuxizhulikaoshijilu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jiaoyukaoshifuxizhulikaoshijilu))
        Me.kaoshijilushujuListView = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.jilushuliangLabel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'kaoshijilushujuListView
        '
        Me.kaoshijilushujuListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.kaoshijilushujuListView.FullRowSelect = True
        Me.kaoshijilushujuListView.GridLines = True
        Me.kaoshijilushujuListView.Location = New System.Drawing.Point(12, 12)
        Me.kaoshijilushujuListView.Name = "kaoshijilushujuListView"
        Me.kaoshijilushujuListView.Size = New System.Drawing.Size(464, 284)
        Me.kaoshijilushujuListView.TabIndex = 4
        Me.kaoshijilushujuListView.UseCompatibleStateImageBehavior = False
        Me.kaoshijilushujuListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "编号"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "记录时间"
        Me.ColumnHeader2.Width = 200
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "记录事件"
        Me.ColumnHeader3.Width = 200
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(164, 302)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "删除记录"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(245, 302)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "返回上级"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'jilushuliangLabel
        '
        Me.jilushuliangLabel.Location = New System.Drawing.Point(12, 336)
        Me.jilushuliangLabel.Name = "jilushuliangLabel"
        Me.jilushuliangLabel.Size = New System.Drawing.Size(464, 15)
        Me.jilushuliangLabel.TabIndex = 9
        Me.jilushuliangLabel.Text = "记录数量:"
        '
        'jiaoyukaoshifuxizhulikaoshijilu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.jilushuliangLabel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.kaoshijilushujuListView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "jiaoyukaoshifuxizhulikaoshijilu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "考试记录"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents kaoshijilushujuListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents jilushuliangLabel As System.Windows.Forms.Label
End Class
