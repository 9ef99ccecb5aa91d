''' <summary>Job 2: the main window's load and close.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub Load_ShowsTotalsAndLogsStart_Close_LogsExit()
        ' FreshDatabase disposes the forms left open and resets the shared module fields, so
        ' MainWindow() returns a new default instance that reads only the two rows inserted here.
        FreshDatabase()
        Exec("insert into panduanguanlitiku values(1,1,'地球是圆的','正确')")
        Exec("insert into wendashitiguanlitiku values(1,1,'什么是教育','参考答案')")
        Dim main As Form1 = MainWindow()
        main.Show()
        ' The two tables hold one row each, so the first total shows 1 and the second shows 2; the
        ' two labels count different sets of rows.
        Assert.Equal("试题总数:1题", main.shitizhongshuLabel.Text)
        Assert.Equal("题库总量:2题", main.tikuzhongliangLabel.Text)
        Assert.Equal(9.0F, main.shitineirongLabel.Font.Size)
        Assert.Equal("距离考试时间:", main.julikaoshishijianLabel.Text)
        Assert.Equal({"启动软件"}, Values("select 记录事件 from shiyongjilu"))
        ' Loading the window writes one guanggaojilu row whose 日期 is today's day of the month.
        Assert.Equal(1, Rows("select * from guanggaojilu where 日期=" & Date.Now.Day).Rows.Count)
        ' Closing adds 退出软件 after 启动软件 in 编号 order.
        main.Close()
        Assert.Equal({"启动软件", "退出软件"}, Values("select 记录事件 from shiyongjilu order by 编号"))
    End Sub

    <Fact>
    Public Sub Load_OnAnEmptyDatabase_ShowsZeroTotals()
        ' With no rows in any table, both totals read 0.
        FreshDatabase()
        Dim main As Form1 = MainWindow()
        main.Show()
        Assert.Equal("试题总数:0题", main.shitizhongshuLabel.Text)
        Assert.Equal("题库总量:0题", main.tikuzhongliangLabel.Text)
        main.Close()
    End Sub
End Class
