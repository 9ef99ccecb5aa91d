Partial Public Class Form1
    ''' <summary>
    ''' Holds the rows read from guanggaojilu; it is filled twice in this handler, and each fill
    ''' starts from an emptied table.
    ''' </summary>
    Dim guanggaojiludata As New DataTable
    Dim guanggaojilushuliang As Integer
    Dim guanggaobianhao As Integer
    ''' <summary>
    ''' Set to 10 each time this handler enables guanggaoqidongjs, so whatever consumes it starts
    ''' from that value.
    ''' </summary>
    Public guanggaoqidongjsmiao As Integer

    ''' <summary>
    ''' Sets the form's starting state and then reads several tables from tiku.mdb in turn. Each
    ''' query opens datas, runs on the shared datacmd and dataada, and closes datas again, so every
    ''' block assumes the connection is closed when it starts.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form starts in sequential mode with true/false questions. shunxumoshiButton is
        ' disabled because that mode is already the current one.
        chutimoshi = True
        chutimoshizhuangtai = "顺序模式"
        chutimoshiLabel.Text = "出题模式:顺序模式"
        shitiliexing = "判断试题"
        shitiliexingLabel.Text = "试题类型:" & shitiliexing
        shunxumoshiButton.Enabled = False
        jixukaoshiButton.Enabled = False
        tingzhikaoshiButton.Enabled = False
        zantingkaoshiButton.Enabled = False
        tiaoguobentiButton.Enabled = False
        xianshidaanButton.Enabled = False
        tuichukaochangButton.Enabled = False
        tijiaoshijuanButton.Enabled = False
        tiaoguoshitishuliang = 0

        ' CurDir() is the process's current working directory, not necessarily the executable's
        ' folder, so tiku.mdb must sit there. The ACE OLE DB 12.0 provider must also be installed
        ' for Open to succeed.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Fill appends rows to what a DataTable already holds, so clearing first keeps the count
        ' below equal to the table's real row count.
        databiaoge.Clear()
        dataada.Fill(databiaoge)
        panduanshitizhs = databiaoge.Rows.Count()
        shitizhongshuLabel.Text = "试题总数:" & panduanshitizhs & "题"
        datas.Close()

        ' The question rows run from 0 to the true/false total - 1. With an empty table the progress
        ' bar maximum is 0.
        zhuixiaoshuzhi = 0
        zhuidashuzhi = panduanshitizhs
        jindutiaoProgressBar1.Minimum = 0
        jindutiaoProgressBar1.Maximum = panduanshitizhs

        ' The two answer buttons and the answer label are added to GroupBox2 at run time and
        ' stacked vertically at x = 25. BringToFront keeps them above other controls in the group
        ' that share that area.
        Me.GroupBox2.Controls.Add(zhengqueRadioButton)
        Me.zhengqueRadioButton.Location = New System.Drawing.Point(25, 270)
        Me.zhengqueRadioButton.Name = "zq"
        Me.zhengqueRadioButton.Size = New System.Drawing.Size(100, 20)
        Me.zhengqueRadioButton.TabIndex = 1
        Me.zhengqueRadioButton.Text = "正确"
        Me.zhengqueRadioButton.UseVisualStyleBackColor = True
        Me.zhengqueRadioButton.BringToFront()

        Me.GroupBox2.Controls.Add(Me.cuowuRadioButton)
        Me.cuowuRadioButton.Location = New System.Drawing.Point(25, 300)
        Me.cuowuRadioButton.Name = "cw"
        Me.cuowuRadioButton.Size = New System.Drawing.Size(100, 20)
        Me.cuowuRadioButton.TabIndex = 2
        Me.cuowuRadioButton.Text = "错误"
        Me.cuowuRadioButton.UseVisualStyleBackColor = True
        Me.cuowuRadioButton.BringToFront()

        Me.GroupBox2.Controls.Add(Me.shitidaanxianshiLabel)
        Me.shitidaanxianshiLabel.Location = New System.Drawing.Point(25, 350)
        Me.shitidaanxianshiLabel.Size = New System.Drawing.Size(100, 20)
        shitidaanxianshiLabel.Text = "试题答案:"

        kaoshijishishi = 0
        kaoshijishifen = 0
        kaoshijishimiao = 0

        RadioButton1.TabStop = False
        RadioButton2.TabStop = False
        RadioButton3.TabStop = False
        RadioButton4.TabStop = False

        ' The per-session counters for correct, wrong, wrong-question index, random index and
        ' completed questions all restart at zero.
        shitizhengqueshuliang = 0
        shiticuowushuliang = 0
        cuotibianhao = 0
        suijishitibianhao = 0
        wanchengshitishuliang = 0

        datas.Open()
        datacmd.CommandText = "select * from zihaoxinxishuju"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        zitixinxibiaoge.Clear()
        dataada.Fill(zitixinxibiaoge)
        datas.Close()
        ' Column 1 of the first row is the font name and column 2 is the size. An empty
        ' zihaoxinxishuju table makes Rows(0) throw, so at least one row is required.
        zihaoshezhiziti = zitixinxibiaoge.Rows(0)(1)
        zihaoshezhizihao = zitixinxibiaoge.Rows(0)(2)
        shitineirongLabel.Font = New System.Drawing.Font(zihaoshezhiziti, zihaoshezhizihao)

        datas.Open()
        datacmd.CommandText = "select * from shiyongjilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        shiyongjilubiaoge.Clear()
        dataada.Fill(shiyongjilubiaoge)
        ' The new usage record's number is the row count plus one, for example 5 existing rows
        ' give number 6.
        shiyongjiluzhongshu = shiyongjilubiaoge.Rows.Count()
        shiyongjilubianhao = shiyongjiluzhongshu + 1
        ' The timestamp has no zero padding. For example 9:05:07 becomes "9时5分7秒", so stored
        ' strings vary in length and do not sort as times.
        jilushijian = System.DateTime.Now.Date.Year.ToString() & "年" & System.DateTime.Now.Date.Month.ToString() & "月" & System.DateTime.Now.Date.Day.ToString() & "日" & System.DateTime.Now.Hour.ToString() & "时" & System.DateTime.Now.Minute.ToString() & "分" & System.DateTime.Now.Second.ToString() & "秒"
        shijian = "启动软件"
        ' With OLE DB the ? placeholders are filled by position, so the AddWithValue calls must
        ' stay in the same order as the column list. The parameter names are not used for
        ' matching.
        datacmd.CommandText = "insert into shiyongjilu(编号,记录时间,记录事件) values(?,?,?)"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("@bianhao", CStr(shiyongjilubianhao))
        datacmd.Parameters.AddWithValue("@jilushijian", jilushijian)
        datacmd.Parameters.AddWithValue("@shijian", shijian)
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from daoshutianshu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        daoshutishudata.Clear()
        dataada.Fill(daoshutishudata)
        ' Two separate tests cover the empty and non-empty cases, and each one closes the
        ' connection itself.
        If daoshutishudata.Rows.Count = 0 Then
            julikaoshishijianLabel.Text = "距离考试时间:"
            datas.Close()
        End If
        If daoshutishudata.Rows.Count <> 0 Then
            ' Column 2 of the first daoshutianshu row holds the exam date used for the countdown.
            shijiangeshi = daoshutishudata.Rows(0)(2)
            ' DateDiff with "d" counts the days from today's date until the stored exam date. It
            ' gives 0 on the exam day and a negative number after it.
            tianshuxianshiLabel.Text = (DateDiff("d", Today, shijiangeshi))
            datas.Close()
        End If

        ' The same table is read again only to take the exam name from column 1. With no rows the
        ' name label keeps its designer text.
        datas.Open()
        datacmd.CommandText = "select * from daoshutianshu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        daoshutishudata.Clear()
        dataada.Fill(daoshutishudata)
        If daoshutishudata.Rows.Count <> 0 Then
            jiaoyukaoshimingcheng = daoshutishudata.Rows(0)(1)
            jiaoyukaomingchengLabel.Text = jiaoyukaoshimingcheng
        End If
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset, unlike Clear, also drops the columns. This is needed because the same DataTable
        ' is refilled from tables with different schemas, and leftover columns would otherwise be
        ' merged in.
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()
        ' The question-bank total is the sum of the five per-type row counts. For example 100 + 80
        ' + 50 + 30 + 20 gives "题库总量:280题".
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"

        datas.Open()
        datacmd.CommandText = "select * from guanggaojilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        guanggaojiludata.Reset()
        dataada.Fill(guanggaojiludata)
        guanggaojilushuliang = guanggaojiludata.Rows.Count()
        datas.Close()

        ' On first run the table is empty, so one row is written with number 1, today's day of the
        ' month and the current hour. The countdown is then started at 10.
        If guanggaojilushuliang = 0 Then
            Dim guanggaoriqi As Integer
            Dim guanggaoshijian As Integer
            datas.Open()
            guanggaobianhao = 1
            ' Day and hour are turned into strings and implicitly converted back to Integer. For
            ' example the 7th gives 7.
            guanggaoriqi = System.DateTime.Now.Date.Day.ToString()
            guanggaoshijian = System.DateTime.Now.Hour.ToString()
            datacmd.CommandText = "insert into guanggaojilu(编号,日期,时间) values(?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("@bianhao", CStr(guanggaobianhao))
            datacmd.Parameters.AddWithValue("@riqi", CStr(guanggaoriqi))
            datacmd.Parameters.AddWithValue("@shijian", CStr(guanggaoshijian))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()
            guanggaoqidongjsmiao = 10
            guanggaoqidongjs.Enabled = True
        End If

        ' When a row exists, the table is read again with Clear and only the first row's date
        ' column is compared.
        If guanggaojilushuliang <> 0 Then
            Dim guangaojilu As Integer
            datas.Open()
            datacmd.CommandText = "select * from guanggaojilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            guanggaojiludata.Clear()
            dataada.Fill(guanggaojiludata)
            guanggaojilushuliang = guanggaojiludata.Rows.Count()
            datas.Close()
            ' Column 1 (日期) holds the day number written on first run. Its text is converted to
            ' Integer for the comparison below.
            guangaojilu = guanggaojiludata.Rows(0)(1).ToString()
            ' The stored day of the month is the only key, so the promotion is skipped whenever
            ' today's day number matches, even in a different month.
            If guangaojilu <> System.DateTime.Now.Date.Day Then
                guanggaoqidongjsmiao = 10
                guanggaoqidongjs.Enabled = True
            End If
        End If

        ' kaocitongji supplies the current sitting numbers for the five question types, in columns
        ' 1 to 5 of a single row.
        datas.Open()
        datacmd.CommandText = "select * from kaocitongji"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        kaocitongjibiaoge.Clear()
        dataada.Fill(kaocitongjibiaoge)
        chengjitongjishujuzhongshu = kaocitongjibiaoge.Rows.Count()
        If chengjitongjishujuzhongshu = 0 Then
            datas.Close()
        End If
        ' Values are loaded only when exactly one row exists. With zero rows or more than one, the
        ' five per-type variables keep whatever they already held.
        If chengjitongjishujuzhongshu = 1 Then
            pdtdangqiankaoci = kaocitongjibiaoge.Rows(0)(1)
            danxtdangqiankaoci = kaocitongjibiaoge.Rows(0)(2)
            duoxtdangqiankaoci = kaocitongjibiaoge.Rows(0)(3)
            mcjsdangqiankaoci = kaocitongjibiaoge.Rows(0)(4)
            wdtdangqiankaoci = kaocitongjibiaoge.Rows(0)(5)
            datas.Close()
        End If

    End Sub

End Class
