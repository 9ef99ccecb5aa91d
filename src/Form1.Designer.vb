<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.gongnengquLabel = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.shitibianhaoLabel = New System.Windows.Forms.Label
        Me.shitineirongLabel = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.tikuzhongliangLabel = New System.Windows.Forms.Label
        Me.cuotiliexingLabel = New System.Windows.Forms.Label
        Me.huidacuowuLabel = New System.Windows.Forms.Label
        Me.huidazhengqueLabel = New System.Windows.Forms.Label
        Me.chutimoshiLabel = New System.Windows.Forms.Label
        Me.shitiliexingLabel = New System.Windows.Forms.Label
        Me.kaoshizhuangtaiLabel = New System.Windows.Forms.Label
        Me.jindutiaoProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.tiaoguoshitiLabel = New System.Windows.Forms.Label
        Me.wanchengshitiLabel = New System.Windows.Forms.Label
        Me.shitizhongshuLabel = New System.Windows.Forms.Label
        Me.kaoshijishiLabel = New System.Windows.Forms.Label
        Me.xianzaishijianLabel = New System.Windows.Forms.Label
        Me.xianshidaanButton = New System.Windows.Forms.Button
        Me.kaishikaoshiButton = New System.Windows.Forms.Button
        Me.tijiaoshijuanButton = New System.Windows.Forms.Button
        Me.zantingkaoshiButton = New System.Windows.Forms.Button
        Me.tuichukaochangButton = New System.Windows.Forms.Button
        Me.jixukaoshiButton = New System.Windows.Forms.Button
        Me.tiaoguobentiButton = New System.Windows.Forms.Button
        Me.tingzhikaoshiButton = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.jiaoyukaomingchengLabel = New System.Windows.Forms.Label
        Me.tianshuxianshiLabel = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.julikaoshishijianLabel = New System.Windows.Forms.Label
        Me.wendaButton = New System.Windows.Forms.Button
        Me.mingcijieshiButton = New System.Windows.Forms.Button
        Me.panduanshitiButton = New System.Windows.Forms.Button
        Me.duoxuanButton = New System.Windows.Forms.Button
        Me.danxuanshitiButton = New System.Windows.Forms.Button
        Me.cuotimoshiButton = New System.Windows.Forms.Button
        Me.suijimoshiButton = New System.Windows.Forms.Button
        Me.shunxumoshiButton = New System.Windows.Forms.Button
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.kaoshijishiTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.xianzaishijianTimer1 = New System.Windows.Forms.Timer(Me.components)
        Me.guanggaoqidongjs = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gongnengquLabel
        '
        Me.gongnengquLabel.AutoSize = True
        Me.gongnengquLabel.Location = New System.Drawing.Point(41, 12)
        Me.gongnengquLabel.Name = "gongnengquLabel"
        Me.gongnengquLabel.Size = New System.Drawing.Size(41, 12)
        Me.gongnengquLabel.TabIndex = 23
        Me.gongnengquLabel.Text = "功能区"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.shitibianhaoLabel)
        Me.GroupBox2.Controls.Add(Me.shitineirongLabel)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.xianshidaanButton)
        Me.GroupBox2.Controls.Add(Me.kaishikaoshiButton)
        Me.GroupBox2.Controls.Add(Me.tijiaoshijuanButton)
        Me.GroupBox2.Controls.Add(Me.zantingkaoshiButton)
        Me.GroupBox2.Controls.Add(Me.tuichukaochangButton)
        Me.GroupBox2.Controls.Add(Me.jixukaoshiButton)
        Me.GroupBox2.Controls.Add(Me.tiaoguobentiButton)
        Me.GroupBox2.Controls.Add(Me.tingzhikaoshiButton)
        Me.GroupBox2.Location = New System.Drawing.Point(125, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1080, 586)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "考试区"
        '
        'shitibianhaoLabel
        '
        Me.shitibianhaoLabel.AutoSize = True
        Me.shitibianhaoLabel.Location = New System.Drawing.Point(13, 29)
        Me.shitibianhaoLabel.Name = "shitibianhaoLabel"
        Me.shitibianhaoLabel.Size = New System.Drawing.Size(59, 12)
        Me.shitibianhaoLabel.TabIndex = 0
        Me.shitibianhaoLabel.Text = "试题编号:"
        '
        'shitineirongLabel
        '
        Me.shitineirongLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.shitineirongLabel.Location = New System.Drawing.Point(13, 54)
        Me.shitineirongLabel.Name = "shitineirongLabel"
        Me.shitineirongLabel.Size = New System.Drawing.Size(1055, 210)
        Me.shitineirongLabel.TabIndex = 1
        Me.shitineirongLabel.Text = "试题内容显示处"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.tikuzhongliangLabel)
        Me.GroupBox1.Controls.Add(Me.cuotiliexingLabel)
        Me.GroupBox1.Controls.Add(Me.huidacuowuLabel)
        Me.GroupBox1.Controls.Add(Me.huidazhengqueLabel)
        Me.GroupBox1.Controls.Add(Me.chutimoshiLabel)
        Me.GroupBox1.Controls.Add(Me.shitiliexingLabel)
        Me.GroupBox1.Controls.Add(Me.kaoshizhuangtaiLabel)
        Me.GroupBox1.Controls.Add(Me.jindutiaoProgressBar1)
        Me.GroupBox1.Controls.Add(Me.tiaoguoshitiLabel)
        Me.GroupBox1.Controls.Add(Me.wanchengshitiLabel)
        Me.GroupBox1.Controls.Add(Me.shitizhongshuLabel)
        Me.GroupBox1.Controls.Add(Me.kaoshijishiLabel)
        Me.GroupBox1.Controls.Add(Me.xianzaishijianLabel)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 455)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1035, 118)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "考试信息"
        '
        'tikuzhongliangLabel
        '
        Me.tikuzhongliangLabel.Location = New System.Drawing.Point(259, 66)
        Me.tikuzhongliangLabel.Name = "tikuzhongliangLabel"
        Me.tikuzhongliangLabel.Size = New System.Drawing.Size(99, 12)
        Me.tikuzhongliangLabel.TabIndex = 17
        Me.tikuzhongliangLabel.Text = "题库总量:"
        '
        'cuotiliexingLabel
        '
        Me.cuotiliexingLabel.Location = New System.Drawing.Point(480, 65)
        Me.cuotiliexingLabel.Name = "cuotiliexingLabel"
        Me.cuotiliexingLabel.Size = New System.Drawing.Size(200, 13)
        Me.cuotiliexingLabel.TabIndex = 24
        Me.cuotiliexingLabel.Text = "错题类型:"
        '
        'huidacuowuLabel
        '
        Me.huidacuowuLabel.Location = New System.Drawing.Point(683, 45)
        Me.huidacuowuLabel.Name = "huidacuowuLabel"
        Me.huidacuowuLabel.Size = New System.Drawing.Size(200, 13)
        Me.huidacuowuLabel.TabIndex = 23
        Me.huidacuowuLabel.Text = "回答错误:"
        '
        'huidazhengqueLabel
        '
        Me.huidazhengqueLabel.Location = New System.Drawing.Point(683, 25)
        Me.huidazhengqueLabel.Name = "huidazhengqueLabel"
        Me.huidazhengqueLabel.Size = New System.Drawing.Size(200, 13)
        Me.huidazhengqueLabel.TabIndex = 22
        Me.huidazhengqueLabel.Text = "回答正确:"
        '
        'chutimoshiLabel
        '
        Me.chutimoshiLabel.Location = New System.Drawing.Point(480, 45)
        Me.chutimoshiLabel.Name = "chutimoshiLabel"
        Me.chutimoshiLabel.Size = New System.Drawing.Size(200, 13)
        Me.chutimoshiLabel.TabIndex = 20
        Me.chutimoshiLabel.Text = "出题模式:"
        '
        'shitiliexingLabel
        '
        Me.shitiliexingLabel.Location = New System.Drawing.Point(480, 25)
        Me.shitiliexingLabel.Name = "shitiliexingLabel"
        Me.shitiliexingLabel.Size = New System.Drawing.Size(200, 13)
        Me.shitiliexingLabel.TabIndex = 19
        Me.shitiliexingLabel.Text = "试题类型:"
        '
        'kaoshizhuangtaiLabel
        '
        Me.kaoshizhuangtaiLabel.Location = New System.Drawing.Point(259, 45)
        Me.kaoshizhuangtaiLabel.Name = "kaoshizhuangtaiLabel"
        Me.kaoshizhuangtaiLabel.Size = New System.Drawing.Size(200, 13)
        Me.kaoshizhuangtaiLabel.TabIndex = 6
        Me.kaoshizhuangtaiLabel.Text = "考试状态:"
        '
        'jindutiaoProgressBar1
        '
        Me.jindutiaoProgressBar1.Location = New System.Drawing.Point(14, 89)
        Me.jindutiaoProgressBar1.Name = "jindutiaoProgressBar1"
        Me.jindutiaoProgressBar1.Size = New System.Drawing.Size(1000, 16)
        Me.jindutiaoProgressBar1.TabIndex = 18
        '
        'tiaoguoshitiLabel
        '
        Me.tiaoguoshitiLabel.Location = New System.Drawing.Point(683, 65)
        Me.tiaoguoshitiLabel.Name = "tiaoguoshitiLabel"
        Me.tiaoguoshitiLabel.Size = New System.Drawing.Size(200, 13)
        Me.tiaoguoshitiLabel.TabIndex = 5
        Me.tiaoguoshitiLabel.Text = "跳过试题:"
        '
        'wanchengshitiLabel
        '
        Me.wanchengshitiLabel.Location = New System.Drawing.Point(259, 25)
        Me.wanchengshitiLabel.Name = "wanchengshitiLabel"
        Me.wanchengshitiLabel.Size = New System.Drawing.Size(200, 13)
        Me.wanchengshitiLabel.TabIndex = 3
        Me.wanchengshitiLabel.Text = "完成试题:"
        '
        'shitizhongshuLabel
        '
        Me.shitizhongshuLabel.Location = New System.Drawing.Point(15, 65)
        Me.shitizhongshuLabel.Name = "shitizhongshuLabel"
        Me.shitizhongshuLabel.Size = New System.Drawing.Size(220, 13)
        Me.shitizhongshuLabel.TabIndex = 2
        Me.shitizhongshuLabel.Text = "试题总数:"
        '
        'kaoshijishiLabel
        '
        Me.kaoshijishiLabel.Location = New System.Drawing.Point(15, 45)
        Me.kaoshijishiLabel.Name = "kaoshijishiLabel"
        Me.kaoshijishiLabel.Size = New System.Drawing.Size(220, 13)
        Me.kaoshijishiLabel.TabIndex = 1
        Me.kaoshijishiLabel.Text = "考试计时:"
        '
        'xianzaishijianLabel
        '
        Me.xianzaishijianLabel.Location = New System.Drawing.Point(15, 25)
        Me.xianzaishijianLabel.Name = "xianzaishijianLabel"
        Me.xianzaishijianLabel.Size = New System.Drawing.Size(220, 13)
        Me.xianzaishijianLabel.TabIndex = 0
        Me.xianzaishijianLabel.Text = "现在时间:"
        '
        'xianshidaanButton
        '
        Me.xianshidaanButton.Location = New System.Drawing.Point(623, 418)
        Me.xianshidaanButton.Name = "xianshidaanButton"
        Me.xianshidaanButton.Size = New System.Drawing.Size(75, 23)
        Me.xianshidaanButton.TabIndex = 13
        Me.xianshidaanButton.Text = "显示答案"
        Me.xianshidaanButton.UseVisualStyleBackColor = True
        '
        'kaishikaoshiButton
        '
        Me.kaishikaoshiButton.Location = New System.Drawing.Point(223, 418)
        Me.kaishikaoshiButton.Name = "kaishikaoshiButton"
        Me.kaishikaoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.kaishikaoshiButton.TabIndex = 6
        Me.kaishikaoshiButton.Text = "开始考试"
        Me.kaishikaoshiButton.UseVisualStyleBackColor = True
        '
        'tijiaoshijuanButton
        '
        Me.tijiaoshijuanButton.Location = New System.Drawing.Point(703, 418)
        Me.tijiaoshijuanButton.Name = "tijiaoshijuanButton"
        Me.tijiaoshijuanButton.Size = New System.Drawing.Size(75, 23)
        Me.tijiaoshijuanButton.TabIndex = 12
        Me.tijiaoshijuanButton.Text = "提交试卷"
        Me.tijiaoshijuanButton.UseVisualStyleBackColor = True
        '
        'zantingkaoshiButton
        '
        Me.zantingkaoshiButton.Location = New System.Drawing.Point(303, 418)
        Me.zantingkaoshiButton.Name = "zantingkaoshiButton"
        Me.zantingkaoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.zantingkaoshiButton.TabIndex = 7
        Me.zantingkaoshiButton.Text = "暂停考试"
        Me.zantingkaoshiButton.UseVisualStyleBackColor = True
        '
        'tuichukaochangButton
        '
        Me.tuichukaochangButton.Location = New System.Drawing.Point(783, 418)
        Me.tuichukaochangButton.Name = "tuichukaochangButton"
        Me.tuichukaochangButton.Size = New System.Drawing.Size(75, 23)
        Me.tuichukaochangButton.TabIndex = 11
        Me.tuichukaochangButton.Text = "退出考场"
        Me.tuichukaochangButton.UseVisualStyleBackColor = True
        '
        'jixukaoshiButton
        '
        Me.jixukaoshiButton.Location = New System.Drawing.Point(383, 418)
        Me.jixukaoshiButton.Name = "jixukaoshiButton"
        Me.jixukaoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.jixukaoshiButton.TabIndex = 8
        Me.jixukaoshiButton.Text = "继续考试"
        Me.jixukaoshiButton.UseVisualStyleBackColor = True
        '
        'tiaoguobentiButton
        '
        Me.tiaoguobentiButton.Location = New System.Drawing.Point(543, 418)
        Me.tiaoguobentiButton.Name = "tiaoguobentiButton"
        Me.tiaoguobentiButton.Size = New System.Drawing.Size(75, 23)
        Me.tiaoguobentiButton.TabIndex = 10
        Me.tiaoguobentiButton.Text = "跳过本题"
        Me.tiaoguobentiButton.UseVisualStyleBackColor = True
        '
        'tingzhikaoshiButton
        '
        Me.tingzhikaoshiButton.Location = New System.Drawing.Point(463, 418)
        Me.tingzhikaoshiButton.Name = "tingzhikaoshiButton"
        Me.tingzhikaoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.tingzhikaoshiButton.TabIndex = 9
        Me.tingzhikaoshiButton.Text = "停止考试"
        Me.tingzhikaoshiButton.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.GroupBox3.Controls.Add(Me.jiaoyukaomingchengLabel)
        Me.GroupBox3.Controls.Add(Me.tianshuxianshiLabel)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.julikaoshishijianLabel)
        Me.GroupBox3.Controls.Add(Me.wendaButton)
        Me.GroupBox3.Controls.Add(Me.mingcijieshiButton)
        Me.GroupBox3.Controls.Add(Me.panduanshitiButton)
        Me.GroupBox3.Controls.Add(Me.duoxuanButton)
        Me.GroupBox3.Controls.Add(Me.danxuanshitiButton)
        Me.GroupBox3.Controls.Add(Me.cuotimoshiButton)
        Me.GroupBox3.Controls.Add(Me.suijimoshiButton)
        Me.GroupBox3.Controls.Add(Me.shunxumoshiButton)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GroupBox3.Location = New System.Drawing.Point(9, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(110, 586)
        Me.GroupBox3.TabIndex = 25
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "  "
        '
        'jiaoyukaomingchengLabel
        '
        Me.jiaoyukaomingchengLabel.Location = New System.Drawing.Point(6, 359)
        Me.jiaoyukaomingchengLabel.Name = "jiaoyukaomingchengLabel"
        Me.jiaoyukaomingchengLabel.Size = New System.Drawing.Size(100, 28)
        Me.jiaoyukaomingchengLabel.TabIndex = 17
        Me.jiaoyukaomingchengLabel.Text = "教育考试名称"
        Me.jiaoyukaomingchengLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tianshuxianshiLabel
        '
        Me.tianshuxianshiLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tianshuxianshiLabel.Font = New System.Drawing.Font("宋体", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.tianshuxianshiLabel.Location = New System.Drawing.Point(11, 316)
        Me.tianshuxianshiLabel.Name = "tianshuxianshiLabel"
        Me.tianshuxianshiLabel.Size = New System.Drawing.Size(83, 38)
        Me.tianshuxianshiLabel.TabIndex = 28
        Me.tianshuxianshiLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 443)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(67, 67)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'julikaoshishijianLabel
        '
        Me.julikaoshishijianLabel.AutoSize = True
        Me.julikaoshishijianLabel.Location = New System.Drawing.Point(14, 299)
        Me.julikaoshishijianLabel.Name = "julikaoshishijianLabel"
        Me.julikaoshishijianLabel.Size = New System.Drawing.Size(77, 12)
        Me.julikaoshishijianLabel.TabIndex = 26
        Me.julikaoshishijianLabel.Text = "距离考试时间"
        '
        'wendaButton
        '
        Me.wendaButton.Location = New System.Drawing.Point(15, 199)
        Me.wendaButton.Name = "wendaButton"
        Me.wendaButton.Size = New System.Drawing.Size(75, 23)
        Me.wendaButton.TabIndex = 27
        Me.wendaButton.Text = "问答试题"
        Me.wendaButton.UseVisualStyleBackColor = True
        '
        'mingcijieshiButton
        '
        Me.mingcijieshiButton.Location = New System.Drawing.Point(15, 170)
        Me.mingcijieshiButton.Name = "mingcijieshiButton"
        Me.mingcijieshiButton.Size = New System.Drawing.Size(75, 23)
        Me.mingcijieshiButton.TabIndex = 26
        Me.mingcijieshiButton.Text = "名词解释"
        Me.mingcijieshiButton.UseVisualStyleBackColor = True
        '
        'panduanshitiButton
        '
        Me.panduanshitiButton.Location = New System.Drawing.Point(15, 83)
        Me.panduanshitiButton.Name = "panduanshitiButton"
        Me.panduanshitiButton.Size = New System.Drawing.Size(75, 23)
        Me.panduanshitiButton.TabIndex = 25
        Me.panduanshitiButton.Text = "判断试题"
        Me.panduanshitiButton.UseVisualStyleBackColor = True
        '
        'duoxuanButton
        '
        Me.duoxuanButton.Location = New System.Drawing.Point(15, 141)
        Me.duoxuanButton.Name = "duoxuanButton"
        Me.duoxuanButton.Size = New System.Drawing.Size(75, 23)
        Me.duoxuanButton.TabIndex = 24
        Me.duoxuanButton.Text = "多选试题"
        Me.duoxuanButton.UseVisualStyleBackColor = True
        '
        'danxuanshitiButton
        '
        Me.danxuanshitiButton.Location = New System.Drawing.Point(15, 112)
        Me.danxuanshitiButton.Name = "danxuanshitiButton"
        Me.danxuanshitiButton.Size = New System.Drawing.Size(75, 23)
        Me.danxuanshitiButton.TabIndex = 23
        Me.danxuanshitiButton.Text = "单选试题"
        Me.danxuanshitiButton.UseVisualStyleBackColor = True
        '
        'cuotimoshiButton
        '
        Me.cuotimoshiButton.Location = New System.Drawing.Point(15, 228)
        Me.cuotimoshiButton.Name = "cuotimoshiButton"
        Me.cuotimoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.cuotimoshiButton.TabIndex = 22
        Me.cuotimoshiButton.Text = "错题模式"
        Me.cuotimoshiButton.UseVisualStyleBackColor = True
        '
        'suijimoshiButton
        '
        Me.suijimoshiButton.Location = New System.Drawing.Point(15, 54)
        Me.suijimoshiButton.Name = "suijimoshiButton"
        Me.suijimoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.suijimoshiButton.TabIndex = 21
        Me.suijimoshiButton.Text = "随机模式"
        Me.suijimoshiButton.UseVisualStyleBackColor = True
        '
        'shunxumoshiButton
        '
        Me.shunxumoshiButton.Location = New System.Drawing.Point(15, 25)
        Me.shunxumoshiButton.Name = "shunxumoshiButton"
        Me.shunxumoshiButton.Size = New System.Drawing.Size(75, 23)
        Me.shunxumoshiButton.TabIndex = 20
        Me.shunxumoshiButton.Text = "顺序模式"
        Me.shunxumoshiButton.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem7, Me.MenuItem3, Me.MenuItem9, Me.MenuItem18})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem11, Me.MenuItem4, Me.MenuItem15, Me.MenuItem12, Me.MenuItem13, Me.MenuItem14})
        Me.MenuItem1.Text = "管理题库"
        '
        'MenuItem11
        '
        Me.MenuItem11.Index = 0
        Me.MenuItem11.Text = "判断试题管理题库"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "单选试题管理题库"
        '
        'MenuItem15
        '
        Me.MenuItem15.Index = 2
        Me.MenuItem15.Text = "多选试题管理题库"
        '
        'MenuItem12
        '
        Me.MenuItem12.Index = 3
        Me.MenuItem12.Text = "名词解释管理题库"
        '
        'MenuItem13
        '
        Me.MenuItem13.Index = 4
        Me.MenuItem13.Text = "问答试题管理题库"
        '
        'MenuItem14
        '
        Me.MenuItem14.Index = 5
        Me.MenuItem14.Text = "错题模式数据管理"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem16})
        Me.MenuItem2.Text = "成绩统计"
        '
        'MenuItem16
        '
        Me.MenuItem16.Index = 0
        Me.MenuItem16.Text = "查看成绩统计"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem8, Me.MenuItem10})
        Me.MenuItem7.Text = "系统日志"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 0
        Me.MenuItem8.Text = "使用记录"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 1
        Me.MenuItem10.Text = "考试记录"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 3
        Me.MenuItem3.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem5, Me.MenuItem6})
        Me.MenuItem3.Text = "软件设置"
        '
        'MenuItem5
        '
        Me.MenuItem5.Index = 0
        Me.MenuItem5.Text = "时间设置"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 1
        Me.MenuItem6.Text = "字号设置"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem19, Me.MenuItem17, Me.MenuItem20, Me.MenuItem21, Me.MenuItem22})
        Me.MenuItem9.Text = "报考链接"
        '
        'MenuItem19
        '
        Me.MenuItem19.Index = 0
        Me.MenuItem19.Text = "中华人民共和国教育部"
        '
        'MenuItem17
        '
        Me.MenuItem17.Index = 1
        Me.MenuItem17.Text = "中国教育考试网"
        '
        'MenuItem20
        '
        Me.MenuItem20.Index = 2
        Me.MenuItem20.Text = "中小学教师资格考试"
        '
        'MenuItem21
        '
        Me.MenuItem21.Index = 3
        Me.MenuItem21.Text = "中小学教师资格考试合格证明"
        '
        'MenuItem22
        '
        Me.MenuItem22.Index = 4
        Me.MenuItem22.Text = "中国教师资格网"
        '
        'MenuItem18
        '
        Me.MenuItem18.Index = 5
        Me.MenuItem18.Text = "关于软件"
        '
        'kaoshijishiTimer1
        '
        Me.kaoshijishiTimer1.Interval = 1000
        '
        'guanggaoqidongjs
        '
        Me.guanggaoqidongjs.Interval = 1000
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1216, 610)
        Me.Controls.Add(Me.gongnengquLabel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.MainMenu1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "教育考试复习助理"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
