<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chengjitongji
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose( _
ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(chengjitongji))
        Me.chengjitongjiListView = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.chengjijilushuliangLabel = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.panduanshitikaociLabel = New System.Windows.Forms.Label()
        Me.danxuanshitikaociLabel = New System.Windows.Forms.Label()
        Me.duoxuanshitikaociLabel = New System.Windows.Forms.Label()
        Me.mingcijieshikaociLabel = New System.Windows.Forms.Label()
        Me.wendashitikaociLabel = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chengjitongjiListView
        '
        Me.chengjitongjiListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10})
        Me.chengjitongjiListView.FullRowSelect = True
        Me.chengjitongjiListView.GridLines = True
        Me.chengjitongjiListView.Location = New System.Drawing.Point(12, 12)
        Me.chengjitongjiListView.Name = "chengjitongjiListView"
        Me.chengjitongjiListView.Size = New System.Drawing.Size(845, 278)
        Me.chengjitongjiListView.TabIndex = 6
        Me.chengjitongjiListView.UseCompatibleStateImageBehavior = False
        Me.chengjitongjiListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "编号"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "当前考次"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "开始时间"
        Me.ColumnHeader3.Width = 180
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "提交时间"
        Me.ColumnHeader4.Width = 180
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "正确试题"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "错误试题"
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "跳过试题"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "试题数量"
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "试题类型"
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "出题模式"
        '
        'chengjijilushuliangLabel
        '
        Me.chengjijilushuliangLabel.AutoSize = True
        Me.chengjijilushuliangLabel.Location = New System.Drawing.Point(62, 329)
        Me.chengjijilushuliangLabel.Name = "chengjijilushuliangLabel"
        Me.chengjijilushuliangLabel.Size = New System.Drawing.Size(83, 12)
        Me.chengjijilushuliangLabel.TabIndex = 7
        Me.chengjijilushuliangLabel.Text = "成绩记录数量:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(318, 296)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "删除记录"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(399, 296)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "删除考次"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'panduanshitikaociLabel
        '
        Me.panduanshitikaociLabel.AutoSize = True
        Me.panduanshitikaociLabel.Location = New System.Drawing.Point(195, 329)
        Me.panduanshitikaociLabel.Name = "panduanshitikaociLabel"
        Me.panduanshitikaociLabel.Size = New System.Drawing.Size(83, 12)
        Me.panduanshitikaociLabel.TabIndex = 10
        Me.panduanshitikaociLabel.Text = "判断试题考次:"
        '
        'danxuanshitikaociLabel
        '
        Me.danxuanshitikaociLabel.AutoSize = True
        Me.danxuanshitikaociLabel.Location = New System.Drawing.Point(328, 329)
        Me.danxuanshitikaociLabel.Name = "danxuanshitikaociLabel"
        Me.danxuanshitikaociLabel.Size = New System.Drawing.Size(83, 12)
        Me.danxuanshitikaociLabel.TabIndex = 11
        Me.danxuanshitikaociLabel.Text = "单选试题考次:"
        '
        'duoxuanshitikaociLabel
        '
        Me.duoxuanshitikaociLabel.AutoSize = True
        Me.duoxuanshitikaociLabel.Location = New System.Drawing.Point(461, 329)
        Me.duoxuanshitikaociLabel.Name = "duoxuanshitikaociLabel"
        Me.duoxuanshitikaociLabel.Size = New System.Drawing.Size(83, 12)
        Me.duoxuanshitikaociLabel.TabIndex = 12
        Me.duoxuanshitikaociLabel.Text = "多选试题考次:"
        '
        'mingcijieshikaociLabel
        '
        Me.mingcijieshikaociLabel.AutoSize = True
        Me.mingcijieshikaociLabel.Location = New System.Drawing.Point(594, 329)
        Me.mingcijieshikaociLabel.Name = "mingcijieshikaociLabel"
        Me.mingcijieshikaociLabel.Size = New System.Drawing.Size(83, 12)
        Me.mingcijieshikaociLabel.TabIndex = 13
        Me.mingcijieshikaociLabel.Text = "名词解释考次:"
        '
        'wendashitikaociLabel
        '
        Me.wendashitikaociLabel.AutoSize = True
        Me.wendashitikaociLabel.Location = New System.Drawing.Point(727, 329)
        Me.wendashitikaociLabel.Name = "wendashitikaociLabel"
        Me.wendashitikaociLabel.Size = New System.Drawing.Size(83, 12)
        Me.wendashitikaociLabel.TabIndex = 14
        Me.wendashitikaociLabel.Text = "问答试题考次:"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(480, 296)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "离开统计"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'chengjitongji
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(872, 352)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.wendashitikaociLabel)
        Me.Controls.Add(Me.mingcijieshikaociLabel)
        Me.Controls.Add(Me.duoxuanshitikaociLabel)
        Me.Controls.Add(Me.danxuanshitikaociLabel)
        Me.Controls.Add(Me.panduanshitikaociLabel)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.chengjijilushuliangLabel)
        Me.Controls.Add(Me.chengjitongjiListView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "chengjitongji"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "成绩统计"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chengjitongjiListView As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chengjijilushuliangLabel As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents panduanshitikaociLabel As System.Windows.Forms.Label
    Friend WithEvents danxuanshitikaociLabel As System.Windows.Forms.Label
    Friend WithEvents duoxuanshitikaociLabel As System.Windows.Forms.Label
    Friend WithEvents mingcijieshikaociLabel As System.Windows.Forms.Label
    Friend WithEvents wendashitikaociLabel As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class
