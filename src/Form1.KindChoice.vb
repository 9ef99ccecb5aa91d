''' <summary>
''' The exam screen's handlers for choosing 判断, 单选 and 多选 questions and the random order,
''' showing the answer, submitting the paper, the two clocks and the 单选 question bank menu.
''' </summary>
Partial Public Class Form1
    ''' <summary>
    ''' Switches the screen to a question kind, as each kind's handler does: refused while an exam
    ''' runs; otherwise every kind's answer controls are removed and this kind's are put one under
    ''' another from the top of the answer area, the answer label last.
    ''' </summary>
    Private Function huanti(ByVal tixing As String, ByVal ParamArray kongjian() As Control) As Boolean
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能换题", , "提示")
            Return False
        End If
        shitiliexing = tixing
        shitiliexingLabel.Text = "试题类型:" & tixing
        For Each yichu As Control In New Control() {zhengqueRadioButton, cuowuRadioButton, RadioButton1, RadioButton2, RadioButton3, RadioButton4,
                CheckBox1, CheckBox2, CheckBox3, CheckBox4, tijiaoButton, shitidaanxianshiLabel, panduancuotizhengqueRadioButton, panduancuoticuowuRadioButton,
                danxuanRadioButton1, danxuanRadioButton2, danxuanRadioButton3, danxuanRadioButton4,
                duoxuanCheckBox1, duoxuanCheckBox2, duoxuanCheckBox3, duoxuanCheckBox4, duoxuancuotitijiaoButton}
            GroupBox2.Controls.Remove(yichu)
        Next
        GroupBox3.Controls.Remove(cuotiliebiaoComboBox)
        For i As Integer = 0 To kongjian.Length - 1
            GroupBox2.Controls.Add(kongjian(i))
            kongjian(i).Location = New Point(25, 270 + 24 * i)
            If Not TypeOf kongjian(i) Is Button Then kongjian(i).Size = New Size(1035, 20)
            kongjian(i).BringToFront()
        Next
        shitidaanxianshiLabel.Text = "试题答案:"
        Return True
    End Function

    ''' <summary>
    ''' Loads a question bank into databiaoge and sets the totals, the question range and the progress
    ''' bar for it. Returns the number of questions.
    ''' </summary>
    Private Function zairutiku(ByVal biaoming As String) As Integer
        datas.Open()
        datacmd.CommandText = "select * from " & biaoming
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        datas.Close()
        zhuixiaoshuzhi = 0
        zhuidashuzhi = databiaoge.Rows.Count
        shitizhongshuLabel.Text = "试题总数:" & zhuidashuzhi & "题"
        jindutiaoProgressBar1.Minimum = 0
        jindutiaoProgressBar1.Maximum = zhuidashuzhi
        Return zhuidashuzhi
    End Function

    Private Sub panduanshitiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panduanshitiButton.Click
        If Not huanti("判断试题", zhengqueRadioButton, cuowuRadioButton, shitidaanxianshiLabel) Then Exit Sub
        zhengqueRadioButton.Enabled = True
        cuowuRadioButton.Enabled = True
        panduanshitizhs = zairutiku("panduanguanlitiku")
    End Sub

    Private Sub danxuanshitiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles danxuanshitiButton.Click
        If Not huanti("单选试题", RadioButton1, RadioButton2, RadioButton3, RadioButton4, shitidaanxianshiLabel) Then Exit Sub
        danxuanshitizhs = zairutiku("danxuanguanlitiku")
    End Sub

    Private Sub duoxuanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuanButton.Click
        If Not huanti("多选试题", CheckBox1, CheckBox2, CheckBox3, CheckBox4, tijiaoButton, shitidaanxianshiLabel) Then Exit Sub
        tijiaoButton.Text = "提交"
        duoxuanshitizhs = zairutiku("duoxiangxuanzheshitiguanli")
    End Sub

    ''' <summary>
    ''' Switches to random order, the twin of shunxumoshiButton's handler.
    ''' </summary>
    Private Sub suijimoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles suijimoshiButton.Click
        '切换出题模式:随机
        If kaishikaoshiButton.Enabled = False Then
            MsgBox("请在停止考试后再切换模式", , "提示")
            Exit Sub
        End If
        chutimoshizhuangtai = "随机模式"
        chutimoshiLabel.Text = "出题模式:随机模式"
        suijimoshiButton.Enabled = False
        shunxumoshiButton.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the answer of the question on screen, for the kind in play.
    ''' </summary>
    Private Sub xianshidaanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xianshidaanButton.Click
        Select Case shitiliexing
            Case "判断试题"
                shitidaanxianshiLabel.Text = "试题答案:" & panduanshitidaan
            Case "单选试题"
                shitidaanxianshiLabel.Text = "试题答案:" & danxuanshitidaan
            Case "多选试题"
                shitidaanxianshiLabel.Text = "试题答案:" & duoxuandaan(databiaoge.Rows(a1), 7)
            Case "名词解释"
                shitidaanxianshiLabel.Text = "名词解释参考答案显示:" & mingcijieshicankaodaan
            Case "问答试题"
                shitidaanxianshiLabel.Text = "问答试题参考答案显示:" & wendashiticankaodaan
            Case "判断错题"
                shitidaanxianshiLabel.Text = "试题答案:" & pdtdaan
            Case "单选错题"
                shitidaanxianshiLabel.Text = "试题答案:" & dstda
            Case "多选错题"
                shitidaanxianshiLabel.Text = "试题答案:" & duoxuandaan(cuotiguanlishujujilu.Rows(a1), 8)
        End Select
    End Sub

    ''' <summary>The right options' texts of a multiple-choice row, from the given column on.</summary>
    Private Function duoxuandaan(ByVal hang As DataRow, ByVal lie As Integer) As String
        Return String.Join(" ", Enumerable.Range(lie, 4).Select(Function(i) hang.Item(i).ToString).Where(Function(daan) daan <> ""))
    End Function

    ''' <summary>
    ''' Submits the paper: the exam is scored and ended as 暂停考试 then 停止考试 do, only while it
    ''' runs or has run to its end.
    ''' </summary>
    Private Sub tijiaoshijuanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tijiaoshijuanButton.Click
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        tingzhikaoshiButton_Click(sender, e)
        zantingkaoshiButton.Enabled = False
    End Sub

    ''' <summary>
    ''' Counts the exam time, one second a tick.
    ''' </summary>
    Private Sub kaoshijishiTimer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kaoshijishiTimer1.Tick
        kaoshijishimiao = kaoshijishimiao + 1
        If kaoshijishimiao = 60 Then
            kaoshijishimiao = 0
            kaoshijishifen = kaoshijishifen + 1
        End If
        If kaoshijishifen = 60 Then
            kaoshijishifen = 0
            kaoshijishishi = kaoshijishishi + 1
        End If
        kaoshijishiLabel.Text = "考试计时:" & kaoshijishishi & "时" & kaoshijishifen & "分" & kaoshijishimiao & "秒"
    End Sub

    Private Sub xianzaishijianTimer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xianzaishijianTimer1.Tick
        xianzaishijianLabel.Text = "现在时间:" & Date.Now.Hour & "时" & Date.Now.Minute & "分" & Date.Now.Second & "秒"
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If
        danxuanguanlitiku.Show()
    End Sub
End Class
