' Starts an exam when kaishikaoshiButton is clicked. It takes either the first row or a random row
' of a question table for the current question type and copies that row's columns into form-level
' fields, the labels and the option controls. It then switches the buttons, status label, timers
' and progress bar into the running state. Two form fields set outside this handler choose the
' branch: chutimoshizhuangtai ("顺序模式" or "随机模式") and shitiliexing (the question type). All
' branches but one then append a row to the kaoshijilu table through the shared datas connection,
' datacmd command and dataada adapter. The values read here, such as a1, dstbh, dsth and the
' answer fields, are held in fields rather than locals, so they persist after the handler returns.
Partial Public Class Form1
    ''' <summary>
    ''' The outer tests are separate If blocks rather than ElseIf, but their literals exclude each
    ''' other, so one click runs at most one leaf branch. The first two blocks handle the five plain
    ''' types and test the mode first. The last three handle the 错题 types and test the type first.
    ''' If either field matches none of the literals, nothing changes and the start button stays
    ''' enabled for another try.
    ''' </summary>
    Private Sub kaishikaoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kaishikaoshiButton.Click
        ' Sequential mode always starts from row 0 of databiaoge, whatever row or position a
        ' previous session reached.
        If chutimoshizhuangtai = "顺序模式" Then
            If shitiliexing = "判断试题" Then
                ' a1 holds the row index of the question now on screen; resetting it to 0 ties it
                ' to the row read just below.
                a1 = 0
                ' Only the two 判断试题 branches enable zhengqueRadioButton and cuowuRadioButton;
                ' every other branch leaves them in whatever state they already had.
                zhengqueRadioButton.Enabled = True
                cuowuRadioButton.Enabled = True
                xianzaishijianTimer1.Enabled = True
                ' For 判断试题 rows, columns 0 and 1 go to dstbh and dsth, column 2 is the question
                ' text and column 3 the answer. Rows(0) needs at least one row in databiaoge. On
                ' an empty table the indexer throws after the two radio buttons and
                ' xianzaishijianTimer1 have been enabled but before any button state changes.
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                panduanshitineirong = databiaoge.Rows(a1).Item(2)
                panduanshitidaan = databiaoge.Rows(a1).Item(3)
                ' This branch shows dstbh (column 0) on the label, while the other sequential
                ' plain branches show dsth (column 1) there.
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                shitineirongLabel.Text = panduanshitineirong
                ' Disabling the start button stops a second click from re-entering this handler,
                ' which would reload the row and insert another kaoshijilu entry while the exam
                ' runs; the other five exam buttons are enabled instead.
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                ' Both timers are running from this point on, together with the status label text
                ' just set.
                kaoshijishiTimer1.Enabled = True
                ' kaishishijian is built from separate reads of DateTime.Now and nothing is
                ' zero-padded. For example, hour 9, minute 5 and second 7 give "9时5分7秒", not
                ' "09时05分07秒", so the string length varies from one start to another.
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' ProgressBar.Value must lie between the bar's Minimum and Maximum, or the
                ' assignment throws ArgumentOutOfRangeException. So the column 0 value, converted
                ' implicitly to Integer here, has to fall within the range already set on
                ' jindutiaoProgressBar1.
                jindutiaoProgressBar1.Value = dstbh
                ' datas must be closed on entry, since each logging block opens it and closes it
                ' again at its end. The select and the insert below both run on this one open
                ' connection.
                datas.Open()
                ' The whole kaoshijilu table is read only so that its rows can be counted to
                ' number the new entry.
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                ' Clearing comes first because DataAdapter.Fill adds rows to those already in the
                ' DataTable; without it, the count would also include the rows loaded by an
                ' earlier click.
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                ' The new record number is the current row count plus one; for example, 12 stored
                ' rows give 编号 13. It comes from the count, not from the largest 编号 already in the
                ' table.
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                ' kaoshijilushijian is formatted again rather than copied from kaishishijian, so
                ' the two strings can differ if a second boundary passes between the two formats.
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The event text is the only part of the logging block that changes between
                ' branches; it names the exam type being started.
                kaoshishijian = "开始判断试题考试"
                ' The statement is built by concatenation, with each value, including the number,
                ' wrapped in single quotes. The three target columns are named by the table's own
                ' Chinese headings.
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                ' ExecuteNonQuery runs the insert on the connection opened above and adds exactly
                ' one log row.
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' 单选试题 rows carry four option texts in columns 3 to 6 and the answer in column 7. The
            ' column layout after column 2 differs from 判断试题 rows.
            If shitiliexing = "单选试题" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                danxuanshitineirong = databiaoge.Rows(a1).Item(2)
                ' The four options are kept in dxx1 to dxx4, which the 多选试题 branches also use for
                ' their options.
                dxx1 = databiaoge.Rows(a1).Item(3)
                dxx2 = databiaoge.Rows(a1).Item(4)
                dxx3 = databiaoge.Rows(a1).Item(5)
                dxx4 = databiaoge.Rows(a1).Item(6)
                danxuanshitidaan = databiaoge.Rows(a1).Item(7)
                ' The label shows dsth (column 1) here.
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = danxuanshitineirong
                ' Option texts go to RadioButton1 to RadioButton4, the set used only by the 单选试题
                ' branches in this handler.
                RadioButton1.Text = dxx1
                RadioButton2.Text = dxx2
                RadioButton3.Text = dxx3
                RadioButton4.Text = dxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress bar starts from dsth (column 1) here, so column 1 must convert to
                ' an integer within the bar's range.
                jindutiaoProgressBar1.Value = dsth
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Each type writes its own literal, so the log records which type was started but
                ' not which mode.
                kaoshishijian = "开始单选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' 多选试题 rows use the same option columns 3 to 6 as 单选试题, but no answer column is read
            ' at start. The options are shown on CheckBox1 to CheckBox4 instead of radio buttons.
            If shitiliexing = "多选试题" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                duoxuanshitineirong = databiaoge.Rows(a1).Item(2)
                dxx1 = databiaoge.Rows(a1).Item(3)
                dxx2 = databiaoge.Rows(a1).Item(4)
                dxx3 = databiaoge.Rows(a1).Item(5)
                dxx4 = databiaoge.Rows(a1).Item(6)
                ' The check boxes receive the texts here, but their checked state is left as it
                ' was.
                CheckBox1.Text = dxx1
                CheckBox2.Text = dxx2
                CheckBox3.Text = dxx3
                CheckBox4.Text = dxx4
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = duoxuanshitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' As in the other sequential plain branches after 判断试题, the progress bar starts
                ' from dsth.
                jindutiaoProgressBar1.Value = dsth
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始多选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' 名词解释 rows need only column 2 for the text and column 3 for the reference answer; no
            ' option controls are touched, so whatever texts they hold from earlier stay in place.
            If shitiliexing = "名词解释" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                mingcijieshineirong = databiaoge.Rows(a1).Item(2)
                ' The reference answer is loaded into mingcijieshicankaodaan at start but is not
                ' displayed by this handler.
                mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = mingcijieshineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Column 1 again drives the starting progress value.
                jindutiaoProgressBar1.Value = dsth
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始名词解释考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' 问答试题 rows share the 名词解释 layout, text in column 2 and reference answer in column 3,
            ' but fill the separate wendashiti fields.
            If shitiliexing = "问答试题" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                wendashitineirong = databiaoge.Rows(a1).Item(2)
                ' The reference answer is stored in wendashiticankaodaan and is not shown here.
                wendashiticankaodaan = databiaoge.Rows(a1).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = wendashitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Starting progress is taken from dsth, as in the other sequential branches after
                ' 判断试题.
                jindutiaoProgressBar1.Value = dsth
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始问答试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
        End If
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''顺序模式''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        If chutimoshizhuangtai = "随机模式" Then
            ' Random mode draws one row of databiaoge between the bounds zhuixiaoshuzhi and
            ' zhuidashuzhi instead of using row 0.
            If shitiliexing = "判断试题" Then
                ' Randomize reseeds Rnd from the system timer on every click, so successive starts
                ' don't replay the same sequence of draws.
                Randomize()
                ' Rnd returns a value in [0, 1), so the expression yields an integer from
                ' zhuixiaoshuzhi up to zhuidashuzhi minus 1. With bounds 0 and 10, Rnd 0.37 gives
                ' Int(3.7) = 3, and 9 is the largest possible result. zhuidashuzhi must therefore
                ' not exceed databiaoge.Rows.Count, and zhuixiaoshuzhi must not be negative; equal
                ' bounds always give the lower one.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' In this branch a1 follows the drawn row, so a1 and suijishushuzhi name the same
                ' question.
                a1 = suijishushuzhi
                zhengqueRadioButton.Enabled = True
                cuowuRadioButton.Enabled = True
                xianzaishijianTimer1.Enabled = True
                ' The row is indexed by suijishushuzhi directly; the column layout matches the
                ' sequential 判断试题 branch.
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0)
                dsth = databiaoge.Rows(suijishushuzhi).Item(1)
                panduanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2)
                panduanshitidaan = databiaoge.Rows(suijishushuzhi).Item(3)
                ' Unlike the sequential 判断试题 branch, this one labels the question with dsth
                ' (column 1).
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = panduanshitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' suijishitibianhao starts at 1 on each start. The progress bar therefore begins
                ' at 1 whichever row was drawn, which needs the bar's range to include 1.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The event text is the same as in sequential mode, so the log entry does not show
                ' which mode was used.
                kaoshishijian = "开始判断试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' Random 单选试题 uses the same draw and bounds as the 判断试题 branch above, against the same
            ' databiaoge.
            If shitiliexing = "单选试题" Then
                Randomize()
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' a1 is set to the drawn row here too.
                a1 = suijishushuzhi
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0)
                dsth = databiaoge.Rows(suijishushuzhi).Item(1)
                danxuanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2)
                dxx1 = databiaoge.Rows(suijishushuzhi).Item(3)
                dxx2 = databiaoge.Rows(suijishushuzhi).Item(4)
                dxx3 = databiaoge.Rows(suijishushuzhi).Item(5)
                dxx4 = databiaoge.Rows(suijishushuzhi).Item(6)
                ' The answer again comes from column 7, as in the sequential 单选试题 branch.
                danxuanshitidaan = databiaoge.Rows(suijishushuzhi).Item(7)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = danxuanshitineirong
                RadioButton1.Text = dxx1
                RadioButton2.Text = dxx2
                RadioButton3.Text = dxx3
                RadioButton4.Text = dxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress count restarts at 1 for this session.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始单选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' Random 多选试题 draws with the same bounds; as in sequential mode, no answer column is
            ' read.
            If shitiliexing = "多选试题" Then
                Randomize()
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' a1 follows the drawn row, as in the two random branches before it.
                a1 = suijishushuzhi
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0)
                dsth = databiaoge.Rows(suijishushuzhi).Item(1)
                duoxuanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2)
                dxx1 = databiaoge.Rows(suijishushuzhi).Item(3)
                dxx2 = databiaoge.Rows(suijishushuzhi).Item(4)
                dxx3 = databiaoge.Rows(suijishushuzhi).Item(5)
                dxx4 = databiaoge.Rows(suijishushuzhi).Item(6)
                ' Options fill CheckBox1 to CheckBox4, matching the sequential 多选试题 branch.
                CheckBox1.Text = dxx1
                CheckBox2.Text = dxx2
                CheckBox3.Text = dxx3
                CheckBox4.Text = dxx4
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = duoxuanshitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress count restarts at 1.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始多选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' Here a1 is set to 0 while the row shown is suijishushuzhi, so a1 does not follow the
            ' drawn row in this branch, unlike the three random branches above.
            If shitiliexing = "名词解释" Then
                a1 = 0
                Randomize()
                ' Same bounds and formula as above; suijishushuzhi alone selects the row.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0)
                dsth = databiaoge.Rows(suijishushuzhi).Item(1)
                mingcijieshineirong = databiaoge.Rows(suijishushuzhi).Item(2)
                mingcijieshicankaodaan = databiaoge.Rows(suijishushuzhi).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = mingcijieshineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress count restarts at 1 here as well.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始名词解释考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            ' As in random 名词解释, a1 stays 0 and the drawn index is held only in suijishushuzhi.
            If shitiliexing = "问答试题" Then
                a1 = 0
                Randomize()
                ' The draw uses the same bounds, so they must fit databiaoge's row count for this
                ' type too.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0)
                dsth = databiaoge.Rows(suijishushuzhi).Item(1)
                wendashitineirong = databiaoge.Rows(suijishushuzhi).Item(2)
                wendashiticankaodaan = databiaoge.Rows(suijishushuzhi).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = wendashitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress bar again starts at 1 rather than from a row column.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                kaoshishijian = "开始问答试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
        End If
        ' The 错题 types read cuotiguanlishujujilu instead of databiaoge, and both number columns
        ' are shown: dstbh on shitibianhaoLabel and dsth on tihaoLabel. tihaoLabel is set only in
        ' these branches.
        If shitiliexing = "判断错题" Then
            If chutimoshizhuangtai = "顺序模式" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                ' Rows(0) requires cuotiguanlishujujilu to hold at least one row; otherwise the
                ' indexer throws after xianzaishijianTimer1 has been enabled.
                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                panduanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2)
                ' The answer comes from column 4 into pdtdaan, not panduanshitidaan; column 3 is
                ' not read in this branch.
                pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = panduanshitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' As in sequential 判断试题, progress starts from dstbh (column 0), so that column
                ' must fit the bar's range.
                jindutiaoProgressBar1.Value = dstbh
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The log text for this type differs from plain 判断试题.
                kaoshishijian = "开始判断试题错题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            '''''''''''''''''''''''''''''''''''''顺序模式'''''''''''''''''''''''''
            If chutimoshizhuangtai = "随机模式" Then
                ' a1 is set to 0 and does not follow the drawn row in this branch.
                a1 = 0
                Randomize()
                ' The same zhuixiaoshuzhi and zhuidashuzhi bounds are applied here to
                ' cuotiguanlishujujilu, so they must fit this table's row count rather than
                ' databiaoge's.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                xianzaishijianTimer1.Enabled = True
                dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                panduanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                ' Column 4 supplies pdtdaan, as in the sequential branch.
                pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = panduanshitineirong
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Progress restarts at 1, as in every random branch.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Same event text as the sequential 判断错题 branch.
                kaoshishijian = "开始判断试题错题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            '''''''''''''''''''''''''''''''''''''''''''''''''''随机模式'''''''''''''''''''''''''''''''
        End If
        ' Single-choice wrong-answer rows: text in column 2, options in columns 3 to 6, the given
        ' answer in column 7 and the right one in column 8.
        If shitiliexing = "单选错题" Then
            If chutimoshizhuangtai = "顺序模式" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                danxuanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2)
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                ' dstda takes column 8, the column the note above calls the right answer; column 7
                ' is not read here.
                dstda = cuotiguanlishujujilu.Rows(a1).Item(8)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = danxuanshitineirong
                ' Options go to danxuanRadioButton1 to danxuanRadioButton4, a separate set from
                ' RadioButton1 to RadioButton4 used by 单选试题.
                danxuanRadioButton1.Text = cuotimoshidxx1
                danxuanRadioButton2.Text = cuotimoshidxx2
                danxuanRadioButton3.Text = cuotimoshidxx3
                danxuanRadioButton4.Text = cuotimoshidxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' Progress starts from dstbh (column 0), as in the other sequential 错题 branches.
                jindutiaoProgressBar1.Value = dstbh
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' This is the same literal as the 单选试题 branches write, so the log entry does not
                ' tell the two types apart.
                kaoshishijian = "开始单选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
            If chutimoshizhuangtai = "随机模式" Then
                ' a1 stays 0; the displayed row is the one indexed by suijishushuzhi below.
                a1 = 0
                Randomize()
                ' The bounds used for databiaoge are applied to cuotiguanlishujujilu here as well.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                xianzaishijianTimer1.Enabled = True
                dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                danxuanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                ' Column 8 supplies dstda, as in the sequential branch.
                dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = danxuanshitineirong
                danxuanRadioButton1.Text = cuotimoshidxx1
                danxuanRadioButton2.Text = cuotimoshidxx2
                danxuanRadioButton3.Text = cuotimoshidxx3
                danxuanRadioButton4.Text = cuotimoshidxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress count restarts at 1.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The same single-choice event literal is logged here.
                kaoshishijian = "开始单选试题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datas.Close()
            End If
        End If
        If shitiliexing = "多选错题" Then
            If chutimoshizhuangtai = "顺序模式" Then
                a1 = 0
                xianzaishijianTimer1.Enabled = True
                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                duoxuanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2)
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                ' For these rows the answer is in column 7, one column earlier than for 单选错题 rows.
                dstda = cuotiguanlishujujilu.Rows(a1).Item(7)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = duoxuanshitineirong
                ' Options fill duoxuanCheckBox1 to duoxuanCheckBox4, a separate set from CheckBox1
                ' to CheckBox4.
                duoxuanCheckBox1.Text = cuotimoshidxx1
                duoxuanCheckBox2.Text = cuotimoshidxx2
                duoxuanCheckBox3.Text = cuotimoshidxx3
                duoxuanCheckBox4.Text = cuotimoshidxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' This branch ends after setting the progress bar. It does not open datas and
                ' writes no kaoshijilu row, which sets it apart from every other branch in the
                ' handler.
                jindutiaoProgressBar1.Value = dstbh
            End If
            If chutimoshizhuangtai = "随机模式" Then
                a1 = 0
                Randomize()
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' a1 is cleared and then set to the drawn row, so Rows(a1) below and
                ' Rows(suijishushuzhi) after it read the same row.
                a1 = suijishushuzhi
                xianzaishijianTimer1.Enabled = True
                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                duoxuanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                ' Column 7 supplies dstda, as in the sequential branch.
                dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(7)
                shitibianhaoLabel.Text = "试题编号:" & dstbh
                tihaoLabel.Text = "试题题号:" & dsth
                shitineirongLabel.Text = duoxuanshitineirong
                duoxuanCheckBox1.Text = cuotimoshidxx1
                duoxuanCheckBox2.Text = cuotimoshidxx2
                duoxuanCheckBox3.Text = cuotimoshidxx3
                duoxuanCheckBox4.Text = cuotimoshidxx4
                kaishikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = True
                tiaoguobentiButton.Enabled = True
                tijiaoshijuanButton.Enabled = True
                tuichukaochangButton.Enabled = True
                xianshidaanButton.Enabled = True
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True
                kaishishijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' The progress count restarts at 1.
                suijishitibianhao = 1
                jindutiaoProgressBar1.Value = suijishitibianhao
                ' Unlike its sequential counterpart, the random branch logs the start, so datas
                ' must be closed on entry here.
                datas.Open()
                datacmd.CommandText = "select * from kaoshijilu"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                kaoshijilubiaoge.Clear()
                dataada.Fill(kaoshijilubiaoge)
                kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
                kaoshijilubianhao = kaoshijiluzhongshu + 1
                kaoshijilushijian = System.DateTime.Now.Date.Year.ToString & "年" & System.DateTime.Now.Date.Month.ToString & "月" & System.DateTime.Now.Date.Day.ToString & "日" & System.DateTime.Now.Hour.ToString & "时" & System.DateTime.Now.Minute.ToString & "分" & System.DateTime.Now.Second.ToString & "秒"
                ' This event text is written only by this branch, since the sequential 多选错题 branch
                ' logs nothing.
                kaoshishijian = "开始多选试题错题考试"
                datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values('" & kaoshijilubianhao & "','" & kaoshijilushijian & "','" & kaoshishijian & "')"
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                ' Closing here returns datas to the closed state that every logging block expects
                ' on its next run.
                datas.Close()
            End If
        End If
    End Sub
End Class
