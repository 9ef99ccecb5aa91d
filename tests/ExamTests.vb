''' <summary>Jobs 3 to 9: the exam screen, used on the main window as a user would.</summary>
Public Class ExamTests

    ''' <summary>
    ''' main is set by Open and is the window every helper and assertion works on.
    ''' </summary>
    Private main As Form1

    ''' <summary>
    ''' The database is rebuilt with the given number of questions per kind before a new main window
    ''' is made.
    ''' </summary>
    Private Sub Open(Optional questions As Integer = 3)
        FreshDatabase()
        SeedQuestions(questions)
        main = MainWindow()
        main.Show()
    End Sub

    ''' <summary>Chooses a kind: one of the five kind buttons, or 错题模式 and one of its review kinds.</summary>
    Private Sub Choose(kind As String)
        ' The five kind names map to their buttons. Any other name is a review kind, chosen in the
        ' combo box after 错题模式.
        Select Case kind
            Case "判断试题" : ClickOn(main.panduanshitiButton)
            Case "单选试题" : ClickOn(main.danxuanshitiButton)
            Case "多选试题" : ClickOn(main.duoxuanButton)
            Case "名词解释" : ClickOn(main.mingcijieshiButton)
            Case "问答试题" : ClickOn(main.wendaButton)
            Case Else
                ClickOn(main.cuotimoshiButton)
                main.cuotiliebiaoComboBox.SelectedItem = kind
        End Select
    End Sub

    Private Sub Order(random As Boolean)
        Dim button As Button = If(random, main.suijimoshiButton, main.shunxumoshiButton)
        ' The button for the current order is disabled (see the Enabled check after choosing
        ' random), so it is clicked only when it can be.
        If button.Enabled Then ClickOn(button)
    End Sub

    Private Function Shown(ParamArray controls() As Control) As Boolean
        ' A control counts as shown when the main window has placed it in GroupBox2. Each kind
        ' moves its own answer controls there.
        Return controls.All(Function(c) c.Parent Is main.GroupBox2)
    End Function

    <Fact>
    Public Sub ChooseKind_LoadsItsBankAndShowsItsAnswerControls()
        Open()
        ' The wrong-question tables are seeded after Open, giving two recorded questions per
        ' review kind.
        SeedWrongQuestions()
        Choose("单选试题")
        Assert.Equal("试题类型:单选试题", main.shitiliexingLabel.Text)
        Assert.Equal("试题总数:3题", main.shitizhongshuLabel.Text)
        Assert.True(Shown(main.RadioButton1, main.RadioButton2, main.RadioButton3, main.RadioButton4))
        Assert.False(Shown(main.zhengqueRadioButton))
        Choose("多选试题")
        Assert.True(Shown(main.CheckBox1, main.CheckBox2, main.CheckBox3, main.CheckBox4, main.tijiaoButton))
        Assert.False(Shown(main.RadioButton1))
        Choose("判断试题")
        Assert.True(Shown(main.zhengqueRadioButton, main.cuowuRadioButton))
        Assert.False(Shown(main.CheckBox1))
        Choose("名词解释")
        Assert.Equal("名词解释参考答案显示:", main.shitidaanxianshiLabel.Text)
        Assert.False(Shown(main.zhengqueRadioButton))
        Choose("问答试题")
        Assert.Equal("问答试题参考答案显示:", main.shitidaanxianshiLabel.Text)
        ' The review count is 2, from the seeded wrong-question rows, not the 3 bank questions.
        Choose("判断错题")
        Assert.Equal("试题总数:2题", main.shitizhongshuLabel.Text)
        Assert.True(Shown(main.panduancuotizhengqueRadioButton, main.panduancuoticuowuRadioButton, main.shitidaanxianshiLabel))
        Choose("单选错题")
        Assert.True(Shown(main.danxuanRadioButton1, main.danxuanRadioButton4, main.shitidaanxianshiLabel))
        Choose("多选错题")
        Assert.True(Shown(main.duoxuanCheckBox1, main.duoxuanCheckBox4, main.duoxuancuotitijiaoButton, main.shitidaanxianshiLabel))
        Assert.False(Shown(main.danxuanRadioButton1))
    End Sub

    <Fact>
    Public Sub Order_SwitchesBetweenSequentialAndRandom()
        Open()
        ' A new window starts in sequential order.
        Assert.Equal("出题模式:顺序模式", main.chutimoshiLabel.Text)
        ClickOn(main.suijimoshiButton)
        Assert.Equal("出题模式:随机模式", main.chutimoshiLabel.Text)
        Assert.False(main.suijimoshiButton.Enabled)
        ClickOn(main.shunxumoshiButton)
        Assert.Equal("出题模式:顺序模式", main.chutimoshiLabel.Text)
        Assert.True(main.suijimoshiButton.Enabled)
    End Sub

    <Fact>
    Public Sub Start_ForEachKindAndOrder_ShowsAQuestionAndLogsTheStart()
        Open()
        Dim prefixes As New Dictionary(Of String, String) From {{"判断试题", "判断题"}, {"单选试题", "单选题"}, {"多选试题", "多选题"}, {"名词解释", "名词"}, {"问答试题", "问答"}}
        Dim logged As Integer = 0
        ' Every start adds one row to kaoshijilu, so after n starts the table holds n rows, ten in
        ' all across both orders and five kinds.
        For Each random As Boolean In {False, True}
            For Each kind As String In prefixes.Keys
                Choose(kind)
                Order(random)
                ClickOn(main.kaishikaoshiButton)
                Assert.StartsWith(prefixes(kind), main.shitineirongLabel.Text)
                ' Seeded options are a letter plus the question number, such as A2 or D3.
                If kind = "单选试题" Then Assert.Matches("^A\d$", main.RadioButton1.Text)
                If kind = "多选试题" Then Assert.Matches("^D\d$", main.CheckBox4.Text)
                logged += 1
                Assert.Equal(logged, Rows("select * from kaoshijilu").Rows.Count)
                Using New MessageBoxes
                    ' Skipping is counted whatever question is shown. Leaving ends the exam before
                    ' the next kind.
                    ClickOn(main.tiaoguobentiButton)
                End Using
                Assert.Equal("跳过试题:1", main.tiaoguoshitiLabel.Text)
                ClickOn(main.tuichukaochangButton)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Answer_Panduan_RightAndWrongAreCountedAndTheWrongOneIsRecorded()
        Open()
        Choose("判断试题")
        ClickOn(main.kaishikaoshiButton)
        Assert.Equal("判断题1", main.shitineirongLabel.Text)
        ' Odd-numbered true/false questions are seeded with 正确 and even ones with 错误. A click both
        ' grades and moves on.
        ClickOn(main.zhengqueRadioButton)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
        Assert.Equal("判断题2", main.shitineirongLabel.Text)
        ClickOn(main.zhengqueRadioButton)
        Assert.Equal("回答错误:1", main.huidacuowuLabel.Text)
        Dim wrong As DataRow = Rows("select 试题内容, 答题结果, 正确答案 from panduanticuotijilu").Rows.Cast(Of DataRow).Single()
        ' The record holds the question, the answer given (正确) and the right answer (错误).
        Assert.Equal({"判断题2", "正确", "错误"}, wrong.ItemArray.Select(Function(v) v.ToString()))
        Assert.Equal("判断题3", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.cuowuRadioButton)
            ' Answering the last question brings the end-of-bank message.
            Assert.Contains("判断题没有试题内容了", boxes.Texts)
        End Using
        ClickOn(main.tijiaoshijuanButton)
        ' After submit and restart the counters begin again, so one right answer shows 1.
        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.zhengqueRadioButton)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
    End Sub

    <Fact>
    Public Sub Answer_Danxuan_RightAndWrongAreCountedAndTheWrongOneIsRecorded()
        Open()
        Choose("单选试题")
        ClickOn(main.kaishikaoshiButton)
        Assert.Equal("单选题1", main.shitineirongLabel.Text)
        ' Option B is the right one in the seeds, so RadioButton2 is right and RadioButton1 is
        ' wrong.
        ClickOn(main.RadioButton2)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
        Assert.Equal("单选题2", main.shitineirongLabel.Text)
        ClickOn(main.RadioButton1)
        Assert.Equal("回答错误:1", main.huidacuowuLabel.Text)
        Dim wrong As DataRow = Rows("select 试题内容, 答题结果, 正确答案 from danxuanticuotijilu").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"单选题2", "A2", "B2"}, wrong.ItemArray.Select(Function(v) v.ToString()))
        Assert.Equal("B3", main.RadioButton2.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.RadioButton2)
            Assert.Contains("单选题没有试题内容了", boxes.Texts)
        End Using
        ' The last question is still graded before the message, giving 2 right.
        Assert.Equal("回答正确:2", main.huidazhengqueLabel.Text)
    End Sub

    <Fact>
    Public Sub Answer_Duoxuan_TickAndSubmit_RightAndWrongAreCountedAndTheWrongOneIsRecorded()
        Open()
        Choose("多选试题")
        ClickOn(main.kaishikaoshiButton)
        Assert.Equal("多选题1", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ' A single tick is refused because at least two options are required.
            ClickOn(main.CheckBox1)
            ClickOn(main.tijiaoButton)
            Assert.Contains("多项选择题要求选中至少2个选项", boxes.Texts)
        End Using
        ' CheckBox1 is still ticked, so adding CheckBox3 gives A1 C1, the right pair.
        ClickOn(main.CheckBox3)
        ClickOn(main.tijiaoButton)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
        Assert.Equal("多选题2", main.shitineirongLabel.Text)
        ClickOn(main.CheckBox1)
        ClickOn(main.CheckBox2)
        ClickOn(main.CheckBox3)
        ClickOn(main.tijiaoButton)
        Assert.Equal("回答错误:1", main.huidacuowuLabel.Text)
        Dim wrong As DataRow = Rows("select 试题内容, 试题答案1, 试题答案2, 试题答案3 from duoxiangxuanzhenticuotijilu").Rows.Cast(Of DataRow).Single()
        ' The record keeps the question's right options in position, with "" for B, not the three
        ' boxes ticked.
        Assert.Equal({"多选题2", "A2", "", "C2"}, wrong.ItemArray.Select(Function(v) v.ToString()))
        Assert.Equal("多选题3", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.CheckBox1)
            ClickOn(main.CheckBox3)
            ClickOn(main.tijiaoButton)
            Assert.Contains("多项选择题没有试题内容了", boxes.Texts)
            Assert.False(main.kaishikaoshiButton.Enabled)
            ClickOn(main.tijiaoshijuanButton)
            ' Submit writes one score row (考次 1, 2 right, 1 wrong) and raises the 多选 count in
            ' kaocitongji to 1.
            Assert.Equal({"1|2|1|多选试题"}, Values("select 当前考次||'|'||正确试题||'|'||错误试题||'|'||试题类型 from kaoshichengjijilu"))
            Assert.Equal({"1"}, Values("select 多选试题考次 from kaocitongji"))
            ' A second submit without a running exam is refused, and no score row is added.
            ClickOn(main.tijiaoshijuanButton)
            Assert.Equal("请先开始考试", boxes.Texts.Last())
            Assert.Equal(1, Rows("select * from kaoshichengjijilu").Rows.Count)
            ClickOn(main.kaishikaoshiButton)
            ClickOn(main.CheckBox1)
            ' If the skip left CheckBox1 ticked, the next click would untick it and the answer
            ' would be C alone. The expected 1 right shows the skip clears the boxes.
            ClickOn(main.tiaoguobentiButton)
            ClickOn(main.CheckBox1)
            ClickOn(main.CheckBox3)
            ClickOn(main.tijiaoButton)
        End Using
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
    End Sub

    <Fact>
    Public Sub Answer_InRandomOrder_AfterTheStartOrASkip_GoesToTheQuestionShown()
        ' Ten questions per kind give random order room to differ from the first one shown.
        Open(10)
        SeedWrongQuestions(10)
        Order(True)
        For Each kind As String In {"判断试题", "单选试题", "多选试题", "多选错题"}
            For Each skip As Boolean In {False, True}
                Choose(kind)
                ClickOn(main.kaishikaoshiButton)
                Dim first As String = main.shitineirongLabel.Text
                Using boxes As New MessageBoxes
                    ' Skip to another question, or for 多选错题 to the last one, past a refused skip.
                    Do While skip AndAlso If(kind = "多选错题", Not boxes.Texts.Any(), main.shitineirongLabel.Text = first)
                        ClickOn(main.tiaoguobentiButton)
                    Loop
                    Dim shown As String = main.shitineirongLabel.Text
                    ' The first three characters are the kind prefix, such as 判断题 or 多选题. "多选题7"
                    ' gives "7".
                    Dim n As String = shown.Substring(3)
                    Select Case kind
                        Case "判断试题"
                            ' The wrong answer is chosen on purpose (odd questions are 正确). The
                            ' new record must then name the question on screen, which shows
                            ' grading follows the shown question in random order.
                            ClickOn(If(Val(n) Mod 2 = 1, main.cuowuRadioButton, main.zhengqueRadioButton))
                            Assert.Equal(shown, Values("select 试题内容 from panduanticuotijilu").Last())
                        Case "单选试题"
                            ClickOn(main.RadioButton1)
                            Assert.Equal(shown, Values("select 试题内容 from danxuanticuotijilu").Last())
                        Case Else
                            ClickOn(main.xianshidaanButton)
                            ' The right answer for question n is options A and C, so the label
                            ' reads "A n C n".
                            Assert.Equal("试题答案:A" & n & " C" & n, main.shitidaanxianshiLabel.Text)
                            Dim review As Boolean = kind = "多选错题"
                            ClickOn(If(review, main.duoxuanCheckBox1, main.CheckBox1))
                            ClickOn(If(review, main.duoxuanCheckBox3, main.CheckBox3))
                            ClickOn(If(review, main.duoxuancuotitijiaoButton, main.tijiaoButton))
                            ' shitizhengqueshuliang is the shared count of right answers in the
                            ' current exam.
                            Assert.Equal(1, shitizhengqueshuliang)
                    End Select
                End Using
                ' Leave is clicked only while still enabled, since it may already be disabled.
                If main.tuichukaochangButton.Enabled Then ClickOn(main.tuichukaochangButton)
            Next
        Next
    End Sub

    <Fact>
    Public Sub Start_InRandomOrder_OverOneQuestion_ShowsIt()
        ' One question per kind, and the expected texts allow a single recorded question per
        ' review kind. A random start must show that one question.
        Open(1)
        SeedWrongQuestions(2)
        Order(True)
        ClickOn(main.kaishikaoshiButton)
        Assert.Equal("判断题1", main.shitineirongLabel.Text)
        ClickOn(main.tuichukaochangButton)
        For Each kind As String In {"单选试题", "多选试题", "名词解释", "问答试题", "判断错题", "单选错题", "多选错题"}
            Choose(kind)
            ClickOn(main.kaishikaoshiButton)
            Assert.Contains(main.shitineirongLabel.Text, {"单选题1", "多选题1", "名词1", "问答1", "判断题2", "单选题2", "多选题2"})
            ClickOn(main.tuichukaochangButton)
        Next
    End Sub

    <Fact>
    Public Sub Answer_MingcijieshiAndWenda_ShowTheReferenceAnswerAndMoveOnBySkipping()
        Open()
        For Each kind As String In {"名词解释", "问答试题"}
            Dim prefix As String = If(kind = "名词解释", "名词", "问答")
            Choose(kind)
            ClickOn(main.kaishikaoshiButton)
            ' The reference answer for question 1 is shown. Two skips reach question 3, and a
            ' third brings the end message.
            ClickOn(main.xianshidaanButton)
            Assert.EndsWith(prefix & "答案1", main.shitidaanxianshiLabel.Text)
            ClickOn(main.tiaoguobentiButton)
            ClickOn(main.tiaoguobentiButton)
            Assert.Equal(prefix & "3", main.shitineirongLabel.Text)
            Using boxes As New MessageBoxes
                ClickOn(main.tiaoguobentiButton)
                Assert.Contains(kind & "没有试题内容了", boxes.Texts)
            End Using
            ClickOn(main.tijiaoshijuanButton)
        Next
        ' Each submit raised its own kind's count by one.
        Assert.Equal({"1|1"}, Values("select 名词解释考次||'|'||问答试题考次 from kaocitongji"))
    End Sub

    ''' <summary>Starts a review in the given order; returns the question on screen, which must be a recorded one.</summary>
    Private Function StartReview(kind As String, random As Boolean) As String
        Choose(kind)
        Order(random)
        ClickOn(main.kaishikaoshiButton)
        Assert.Contains(main.shitineirongLabel.Text, {"判断题2", "判断题3", "单选题2", "单选题3", "多选题2", "多选题3"})
        ' 试题编号 is the question's last digit minus one. For example, 判断题3 gives 2, because recorded
        ' rows are numbered from 1 while the seeds start at question 2.
        Assert.Equal("试题编号:" & (Val(main.shitineirongLabel.Text.Last()) - 1), main.shitibianhaoLabel.Text)
        Return main.shitineirongLabel.Text
    End Function

    <Fact>
    Public Sub Review_Panduan_InBothOrders_GradesTheRecordedQuestions()
        Open()
        SeedWrongQuestions()
        ' Sequential review starts with 判断题2, whose right answer is 错误.
        Assert.Equal("判断题2", StartReview("判断错题", False))
        ClickOn(main.xianshidaanButton)
        Assert.Equal("试题答案:错误", main.shitidaanxianshiLabel.Text)
        ClickOn(main.panduancuoticuowuRadioButton)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
        ' The wrong label shows no number until a wrong answer is given.
        Assert.Equal("回答错误:", main.huidacuowuLabel.Text)
        Assert.Equal("判断题3", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.panduancuoticuowuRadioButton)
            Assert.Contains("判断错题没有试题内容了", boxes.Texts)
            ' A click after the end is not counted, so 完成试题 stays at 2.
            ClickOn(main.panduancuoticuowuRadioButton)
            Assert.Equal("完成试题:2", main.wanchengshitiLabel.Text)
        End Using
        ClickOn(main.tijiaoshijuanButton)
        Dim score As kaoshichengji = Global.教育考试复习助理.My.MyProject.Forms.kaoshichengji
        ' Question 3's right answer is 正确, so the second 错误 click was wrong: 1 right and 1 wrong.
        Assert.Equal({"正确试题:1", "错误试题:1"}, {score.zhengqueshitiLabel.Text, score.cuowushitiLabel.Text})
        Dim question As String = StartReview("判断错题", True)
        ' In random order, the right answer is chosen for whichever question is shown: 错误 for 题2
        ' and 正确 for 题3.
        ClickOn(If(question = "判断题2", main.panduancuoticuowuRadioButton, main.panduancuotizhengqueRadioButton))
        Assert.Equal({"回答正确:1", "完成试题:1"}, {main.huidazhengqueLabel.Text, main.wanchengshitiLabel.Text})
    End Sub

    <Fact>
    Public Sub Review_Danxuan_InBothOrders_GradesAgainstTheRightAnswer()
        Open()
        SeedWrongQuestions()
        Assert.Equal("单选题2", StartReview("单选错题", False))
        ClickOn(main.danxuanRadioButton2)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
        Assert.Equal("单选题3", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.danxuanRadioButton3)
            Assert.Equal("回答错误:1", main.huidacuowuLabel.Text)
            ' A click after the last question does not change the counts.
            ClickOn(main.danxuanRadioButton3)
            Assert.Equal({"回答错误:1", "完成试题:2"}, {main.huidacuowuLabel.Text, main.wanchengshitiLabel.Text})
        End Using
        ClickOn(main.tuichukaochangButton)
        StartReview("单选错题", True)
        ClickOn(main.danxuanRadioButton2)
        Assert.Equal("回答正确:1", main.huidazhengqueLabel.Text)
    End Sub

    <Fact>
    Public Sub Review_Duoxuan_InBothOrders_ShowsTheOptionsOnTheCheckBoxesAndGradesThem()
        Open()
        SeedWrongQuestions()
        Assert.Equal("多选题2", StartReview("多选错题", False))
        Assert.Equal("A2", main.duoxuanCheckBox1.Text)
        ClickOn(main.duoxuanCheckBox1)
        ClickOn(main.duoxuanCheckBox2)
        ClickOn(main.duoxuanCheckBox3)
        ClickOn(main.duoxuancuotitijiaoButton)
        Assert.Equal("回答错误:1", main.huidacuowuLabel.Text)
        Assert.Equal("多选题3", main.shitineirongLabel.Text)
        Using boxes As New MessageBoxes
            ClickOn(main.tiaoguobentiButton)
            ' A skip at the last review question is refused with this message.
            Assert.Contains("错题模式多选题没有试题内容了", boxes.Texts)
        End Using
        ClickOn(main.xianshidaanButton)
        Assert.Equal("试题答案:A3 C3", main.shitidaanxianshiLabel.Text)
        ClickOn(main.duoxuanCheckBox1)
        ClickOn(main.duoxuanCheckBox3)
        Using boxes As New MessageBoxes
            ClickOn(main.duoxuancuotitijiaoButton)
            Assert.Contains("多选错题没有试题内容了", boxes.Texts)
        End Using
        Assert.False(main.kaishikaoshiButton.Enabled)
        Assert.True(shitizhengque)
        Using New MessageBoxes
            ClickOn(main.tijiaoshijuanButton)
        End Using
        Dim score As kaoshichengji = Global.教育考试复习助理.My.MyProject.Forms.kaoshichengji
        Assert.Equal({"正确试题:1", "错误试题:1"}, {score.zhengqueshitiLabel.Text, score.cuowushitiLabel.Text})
        ' The shared flag is reset so that the True checked below can only come from the
        ' random-order answer.
        shitizhengque = False
        Dim question As String = StartReview("多选错题", True)
        ' The first box carries the shown question's option A, which proves the boxes were filled
        ' for that question.
        Assert.Equal("A" & question.Last(), main.duoxuanCheckBox1.Text)
        ClickOn(main.duoxuanCheckBox1)
        ClickOn(main.duoxuanCheckBox3)
        Using boxes As New MessageBoxes
            ClickOn(main.duoxuancuotitijiaoButton)
        End Using
        Assert.True(shitizhengque)
    End Sub

    <Fact>
    Public Sub Buttons_ShowAnswerSkipPauseResumeSubmitStopAndLeave()
        Open()
        Choose("判断试题")
        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.xianshidaanButton)
        Assert.Equal("试题答案:正确", main.shitidaanxianshiLabel.Text)
        ClickOn(main.tiaoguobentiButton)
        Assert.Equal("跳过试题:1", main.tiaoguoshitiLabel.Text)
        Assert.Equal("判断题2", main.shitineirongLabel.Text)
        ClickOn(main.zantingkaoshiButton)
        Assert.Equal("考试状态:暂停考试", main.kaoshizhuangtaiLabel.Text)
        ClickOn(main.jixukaoshiButton)
        Assert.Equal("考试状态:继续考试", main.kaoshizhuangtaiLabel.Text)
        ' 判断题2 is right with 错误. The score then shows 1 right and 1 skipped, and 考次 1 is written.
        ClickOn(main.cuowuRadioButton)
        ClickOn(main.tijiaoshijuanButton)
        Dim score As kaoshichengji = Global.教育考试复习助理.My.MyProject.Forms.kaoshichengji
        Assert.True(score.Visible)
        Assert.Equal("正确试题:1", score.zhengqueshitiLabel.Text)
        Assert.Equal("跳过试题:1", score.tiaoguoshitiLabel.Text)
        Assert.Equal({"1"}, Values("select 判断试题考次 from kaocitongji"))
        Assert.Equal({"1|1|1|判断试题"}, Values("select 当前考次||'|'||正确试题||'|'||跳过试题||'|'||试题类型 from kaoshichengjijilu"))
        ' Pause is disabled after submit, and a second submit only raises a message.
        Assert.False(main.zantingkaoshiButton.Enabled)
        Using New MessageBoxes
            ClickOn(main.tijiaoshijuanButton)
        End Using

        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.zantingkaoshiButton)
        ' Stopping also writes a score row and raises the count to 2.
        ClickOn(main.tingzhikaoshiButton)
        Assert.Equal({"2"}, Values("select 判断试题考次 from kaocitongji"))
        Assert.Equal(2, Rows("select * from kaoshichengjijilu").Rows.Count)

        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.zhengqueRadioButton)
        ' Leaving clears the question. A new start counts from zero, so one answer shows 1 right
        ' and 1 done.
        ClickOn(main.tuichukaochangButton)
        Assert.Equal("", main.shitineirongLabel.Text)
        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.zhengqueRadioButton)
        Assert.Equal({"回答正确:1", "完成试题:1"}, {main.huidazhengqueLabel.Text, main.wanchengshitiLabel.Text})
    End Sub

    <Fact>
    Public Sub Clocks_TickDuringAnExam()
        Open()
        Choose("判断试题")
        ClickOn(main.kaishikaoshiButton)
        ' Messages are pumped for 2.3 seconds so the timer ticks twice, giving 0时0分2秒.
        Pump(2300)
        Assert.Equal("考试计时:0时0分2秒", main.kaoshijishiLabel.Text)
        Assert.StartsWith("现在时间:" & Date.Now.Hour & "时", main.xianzaishijianLabel.Text)
    End Sub
End Class
