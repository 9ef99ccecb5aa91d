<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class guanyubenruanjian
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(guanyubenruanjian))
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label6 = New System.Windows.Forms.Label
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.Location = New System.Drawing.Point(12, 9)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(532, 17)
    Me.Label1.TabIndex = 2
    Me.Label1.Text = "   教育考试复习助理适合于教育行业的各种考试，如教师招聘考试、教师资格考试等。"
    '
    'Label2
    '
    Me.Label2.Location = New System.Drawing.Point(10, 26)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(532, 47)
    Me.Label2.TabIndex = 3
    Me.Label2.Text = "   本软件界面简洁、清爽，去除一切花哨功能，以实用、好用为中心，只为方便你的复" & _
        "习考试。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   本软件与市面上的同类软件相比，最大的特点是用户可以自己添加试题，而不" & _
        "会受题库试题数量的限制。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'Label3
    '
    Me.Label3.Location = New System.Drawing.Point(10, 67)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(532, 18)
    Me.Label3.TabIndex = 4
    Me.Label3.Text = "   由于时间仓促，软件开发过程中出现的问题，将在日后的版本更新中进行改进，敬请" & _
        "用户谅解。"
    '
    'Label4
    '
    Me.Label4.Location = New System.Drawing.Point(10, 85)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(519, 34)
    Me.Label4.TabIndex = 5
    Me.Label4.Text = "   软件本身加入了推广广告，为了不影响用户的使用体验，方便用户将精力和注意力集中" & _
        "于复习考试上面，软件的推广广告，同一天内，只弹出一次"
    '
    'Label5
    '
    Me.Label5.Font = New System.Drawing.Font("宋体", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
    Me.Label5.Location = New System.Drawing.Point(270, 174)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(248, 18)
    Me.Label5.TabIndex = 6
    Me.Label5.Text = "作者电子邮箱:contact@mail.example"
    '
    'Label6
    '
    Me.Label6.Location = New System.Drawing.Point(10, 119)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(519, 47)
    Me.Label6.TabIndex = 7
    Me.Label6.Text = "   为了方便以后的版本更新，本软件限制使用时间，仅2019年全年可以正常使用，超出2" & _
        "019年后，将提示更新本软件，过期后请及时更新本软件，如果在使用中发现软件存在" & _
        "问题或有任何意见、建议，请用电子邮箱与作者联系" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
    '
    'guanyubenruanjian
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(552, 205)
    Me.Controls.Add(Me.Label6)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label2)
    Me.Controls.Add(Me.Label1)
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.Name = "guanyubenruanjian"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "关于"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
