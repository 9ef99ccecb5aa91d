''' <summary>Jobs 12 to 17: scores, logs, settings, links and the promotion timer, from the main window's menus.</summary>
Public Class RecordTests

    ''' <summary>
    ''' After each Close the tests call MainWindow() again and store the result here, because the
    ''' default instance is then a new form that loads again.
    ''' </summary>
    Private main As Form1

    ''' <summary>
    ''' Each test gets a new working folder with three questions of each kind and a shown main
    ''' window.
    ''' </summary>
    Private Sub Open()
        FreshDatabase()
        SeedQuestions()
        main = MainWindow()
        main.Show()
    End Sub

    ''' <summary>A 判断 exam, started and submitted.</summary>
    Private Sub TakeAnExam()
        ' The order matters: choose the kind, start, answer, then submit. 判断题1 is 正确 because 1 is
        ' odd, so the chosen answer is right.
        ClickOn(main.panduanshitiButton)
        ClickOn(main.kaishikaoshiButton)
        ClickOn(main.zhengqueRadioButton)
        ClickOn(main.tijiaoshijuanButton)
    End Sub

    <Fact>
    Public Sub Scores_ListTheExamAndTheCounts_DeletingEmptiesThem()
        Open()
        TakeAnExam()
        ClickOn(main.danxuanshitiButton)
        main.MenuItem16.PerformClick()
        Dim scores As chengjitongji = Global.教育考试复习助理.My.MyProject.Forms.chengjitongji
        Assert.Equal(1, scores.chengjitongjiListView.Items.Count)
        ' SubItems(8) of a row holds the kind of exam.
        Assert.Equal("判断试题", scores.chengjitongjiListView.Items(0).SubItems(8).Text)
        Assert.Equal("判断试题考次:1", scores.panduanshitikaociLabel.Text)
        Assert.Equal("单选试题考次:0", scores.danxuanshitikaociLabel.Text)
        ClickOn(main.kaishikaoshiButton)
        Assert.Equal("开始单选试题考试", Values("select 记录事件 from kaoshijilu order by 编号").Last())
        ' No answers are queued, so every confirmation is answered with its first button and
        ' accepted. The second click on each button finds nothing left and shows only the
        ' no-records message.
        Using boxes As New MessageBoxes
            ClickOn(scores.Button1)
            ClickOn(scores.Button1)
            ClickOn(scores.Button2)
            ClickOn(scores.Button2)
            Assert.Equal({"您确定要全部删除成绩统计的记录吗？将不可恢复", "删除完毕", "没有任何成绩统计记录", "您确定要全部删除考次记录吗？将不可恢复", "删除完毕", "没有任何考次记录"}, boxes.Texts)
        End Using
        Assert.Equal(0, scores.chengjitongjiListView.Items.Count)
        Assert.Empty(Values("select * from kaoshichengjijilu"))
        Assert.Equal("判断试题考次:0", scores.panduanshitikaociLabel.Text)
        ' Deleting the exam counts keeps the kaocitongji row and sets its count to 0.
        Assert.Equal({"0"}, Values("select 判断试题考次 from kaocitongji"))
        ' With only the 问答 count nonzero, Button2 still asks for confirmation and deletes, not the
        ' no-records message.
        Exec("update kaocitongji set 问答试题考次=1")
        scores.Close()
        main.MenuItem16.PerformClick()
        Using boxes As New MessageBoxes
            ClickOn(Global.教育考试复习助理.My.MyProject.Forms.chengjitongji.Button2)
            Assert.Equal({"您确定要全部删除考次记录吗？将不可恢复", "删除完毕"}, boxes.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub Logs_ListUseAndExamRecords_DeletingEmptiesThem()
        ' Closing and reopening before the exam leaves 启动软件, 退出软件, 启动软件 in the use log.
        Open()
        main.Close()
        main = MainWindow()
        main.Show()
        TakeAnExam()
        main.MenuItem8.PerformClick()
        Dim use As jiaoyukaoshifuxizhulishiyongjilu = Global.教育考试复习助理.My.MyProject.Forms.jiaoyukaoshifuxizhulishiyongjilu
        ' SubItems(2) of each row holds the recorded event.
        Assert.Equal({"启动软件", "退出软件", "启动软件"}, use.shiyongjilushujuListView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        main.MenuItem10.PerformClick()
        Dim exams As jiaoyukaoshifuxizhulikaoshijilu = Global.教育考试复习助理.My.MyProject.Forms.jiaoyukaoshifuxizhulikaoshijilu
        Assert.Equal({"开始判断试题考试", "停止判断试题考试"}, exams.kaoshijilushujuListView.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(2).Text))
        Assert.Equal("记录总数:2条", exams.jilushuliangLabel.Text)
        ' Both delete confirmations are accepted with the first button.
        Using New MessageBoxes
            ClickOn(exams.Button1)
            ClickOn(use.Button1)
        End Using
        Assert.Equal(0, exams.kaoshijilushujuListView.Items.Count)
        Assert.Empty(Values("select * from kaoshijilu"))
        Assert.Equal(0, use.shiyongjilushujuListView.Items.Count)
        Assert.Empty(Values("select * from shiyongjilu"))
        ' Button2 closes the log form, and the closed form is disposed.
        ClickOn(exams.Button2)
        Assert.True(exams.IsDisposed)
    End Sub

    <Fact>
    Public Sub ExamDate_SavesOnePlanShowsDaysLeftAndDeletes()
        Open()
        main.MenuItem5.PerformClick()
        Dim plan As shijianshezhi = Global.教育考试复习助理.My.MyProject.Forms.shijianshezhi
        plan.jiaoyukaoshimingchengTextBox.Text = "教师资格考试"
        ' The first save keeps the picker's initial date and shows 0 days. Button4 then removes
        ' that plan, so the later save is not refused as a duplicate.
        Using New MessageBoxes
            ClickOn(plan.Button1)
            Assert.Equal("0", main.tianshuxianshiLabel.Text)
            ClickOn(plan.Button4)
        End Using
        ' The guard keeps the date valid. Month minus one needs month > 1, and Day + 1 ≤ 28 exists
        ' in any month. For example, on 15 March this picks 16 February, an earlier month.
        If Date.Today.Month > 1 AndAlso Date.Today.Day < 28 Then
            plan.DateTimePicker1.Value = New Date(Date.Today.Year, Date.Today.Month - 1, Date.Today.Day + 1)
            Assert.Equal("选定考试时间:月份错误", plan.xuandingkaoshishijianLabel.Text)
        End If
        plan.DateTimePicker1.Value = Date.Today.AddYears(1)
        Assert.Equal("距离考试时间:" & (Date.Today.AddYears(1) - Date.Today).Days, plan.julikaoshishijianLabel.Text)
        ' A date one day earlier gives one day fewer: if the year ahead is 365 days, daysLeft is
        ' 364.
        Dim examDay As Date = Date.Today.AddYears(1).AddDays(-1)
        Dim daysLeft As Integer = (examDay - Date.Today).Days
        plan.DateTimePicker1.Value = examDay
        Assert.Equal("距离考试时间:" & daysLeft, plan.julikaoshishijianLabel.Text)
        ' An empty name is refused, the second save succeeds, and the third is refused because one
        ' plan already exists.
        plan.jiaoyukaoshimingchengTextBox.Text = ""
        Using boxes As New MessageBoxes
            ClickOn(plan.Button1)
            plan.jiaoyukaoshimingchengTextBox.Text = "教师资格考试"
            ClickOn(plan.Button1)
            ClickOn(plan.Button1)
            Assert.Equal({"教育考试名称没有输入", "保存设置成功", "已经存在倒数天数计时方案，请删除后再添加"}, boxes.Texts)
        End Using
        Assert.Equal(1, Rows("select * from daoshutianshu").Rows.Count)
        Assert.Equal(CStr(daysLeft), main.tianshuxianshiLabel.Text)
        Assert.Equal("教师资格考试", main.jiaoyukaomingchengLabel.Text)
        ' A reloaded main window reads the saved plan back from daoshutianshu.
        main.Close()
        main = MainWindow()
        main.Show()
        Assert.Equal(CStr(daysLeft), main.tianshuxianshiLabel.Text)
        ClickOn(plan.Button2)
        Assert.Equal("", plan.jiaoyukaoshimingchengTextBox.Text)
        Using New MessageBoxes
            ClickOn(plan.Button4)
        End Using
        Assert.Empty(Values("select * from daoshutianshu"))
    End Sub

    <Fact>
    Public Sub FontSize_PreviewsSavesAndTheMainWindowFollows_DefaultRestores()
        Open()
        main.MenuItem6.PerformClick()
        Dim font As zihaoshezhi = Global.教育考试复习助理.My.MyProject.Forms.zihaoshezhi
        Assert.Equal("默认字号:9", font.morenzihaoLabel.Text)
        ' Choosing 14 resizes the preview at once, before anything is saved.
        font.zihaoxuanzeComboBox1.SelectedItem = "14"
        Assert.Equal(14.0F, font.zihaoyulanLabel.Font.Size)
        ' Button1 saves the size, and the next main window loads with it.
        ClickOn(font.Button1)
        main.Close()
        main = MainWindow()
        main.Show()
        Assert.Equal(14.0F, main.shitineirongLabel.Font.Size)
        ' Button2 writes 宋体 and 9 back as the table's only row.
        ClickOn(font.Button2)
        Assert.Equal({"宋体|9"}, Values("select 字体||'|'||字号 from zihaoxinxishuju"))
    End Sub

    <Fact>
    Public Sub Links_OpenTheirPagesInTheBrowser_AboutOpens()
        Open()
        ' The test expects xdg-open.log in the working folder to list one address per click, in
        ' click order. The xdg-open first on PATH comes from the stubs folder that FreshDatabase
        ' puts in front.
        For Each item As MenuItem In {main.MenuItem17, main.MenuItem19, main.MenuItem20, main.MenuItem21, main.MenuItem22}
            item.PerformClick()
        Next
        Assert.Equal({"http://www.neea.edu.cn/", "http://www.moe.gov.cn/", "http://ntce.neea.edu.cn/", "http://ntce.neea.edu.cn/html1/folder/1508/211-1.htm?sid=660", "http://www.jszg.edu.cn/portal/home/index"},
                     File.ReadAllLines("xdg-open.log"))
        main.MenuItem18.PerformClick()
        Assert.True(Global.教育考试复习助理.My.MyProject.Forms.guanyubenruanjian.Visible)
    End Sub

    <Fact>
    Public Sub Promotion_OpensOnceOnTheFirstLoadOfTheDay_NotOnTheSecond()
        Open()
        ' Setting guanggaoqidongjsmiao to 2 lets the promotion open inside the 2500 ms that Pump
        ' runs the message loop.
        main.guanggaoqidongjsmiao = 2
        Pump(2500)
        Assert.Equal({"http://www.2345.com/?kAFFILIATE_ID"}, File.ReadAllLines("xdg-open.log"))
        ' Opening the promotion records today's day of the month.
        Assert.Equal({CStr(Date.Now.Day)}, Values("select 日期 from guanggaojilu"))
        Exec("update kaocitongji set 判断试题考次=3")
        main.Close()
        main = MainWindow()
        main.Show()
        ' guanggaojilu already holds today, so the second load leaves the promotion timer off.
        Assert.False(main.guanggaoqidongjs.Enabled)
        Assert.Equal(3, pdtdangqiankaoci)
    End Sub
End Class
