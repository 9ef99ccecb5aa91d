' Runs the single-choice exam screen of Form1: it switches to sequential question order, leaves
' the exam, and grades an answer when one of the first three option buttons is clicked. Whether an
' exam is running is read from the start button, which is disabled while an exam runs; that flag
' gates both the mode switch and answering. Each answer handler compares the clicked option's
' caption with the stored correct answer and updates the shared counters and labels. On a wrong
' answer it also appends a row to the danxuanticuotijilu table. It then advances a1, the row index
' into databiaoge, and shows the next question. tuichukaochangButton_Click zeroes the shared
' counters for the next exam.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    ''' <summary>
    ''' Scratch table refilled from danxuanticuotijilu on every answer click; only its row count is
    ''' used, to number the next wrong-answer record.
    ''' </summary>
    Private cuotiguanlishujujilu As New DataTable '数据集
    Private Sub shunxumoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shunxumoshiButton.Click
        '切换出题模式:顺序
        If kaishikaoshiButton.Enabled = False Then
            ' kaishikaoshiButton is disabled while an exam runs, so the mode can only change
            ' between exams.
            MsgBox("请在停止考试后再切换模式", , "提示")
            Exit Sub
        End If
        chutimoshizhuangtai = "顺序模式"
        chutimoshiLabel.Text = "出题模式:顺序模式"
        shunxumoshiButton.Enabled = False

        ' This button was just disabled, so the condition holds and the random-mode button is
        ' re-enabled; the two buttons act as a pair where only the inactive mode can be chosen.
        If shunxumoshiButton.Enabled = False Then
            suijimoshiButton.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Returns the form to its pre-exam state: clears the question and option captions, stops both
    ''' timers, and disables the in-exam buttons. It re-enables the start button, which is also the
    ''' "not running" flag the other handlers check.
    ''' </summary>
    Private Sub tuichukaochangButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tuichukaochangButton.Click
        '退出考场
        shitibianhaoLabel.Text = "试题编号:" '试题编号:000
        shitineirongLabel.Text = ""
        RadioButton1.Text = ""
        RadioButton2.Text = ""
        RadioButton3.Text = ""
        RadioButton4.Text = ""
        xianzaishijianLabel.Text = "现在时间:"
        xianzaishijianTimer1.Enabled = False
        kaishikaoshiButton.Enabled = True
        tijiaoshijuanButton.Enabled = False
        xianshidaanButton.Enabled = False
        kaoshijishiTimer1.Enabled = False

        tiaoguobentiButton.Enabled = False
        zantingkaoshiButton.Enabled = False
        tuichukaochangButton.Enabled = False

        kaoshijishiLabel.Text = "考试计时:" '考试计时:000
        tiaoguoshitiLabel.Text = "跳过试题:" '跳过试题:000
        huidazhengqueLabel.Text = "回答正确:"
        huidacuowuLabel.Text = "回答错误:"
        wanchengshitiLabel.Text = "完成试题:"
        chutimoshiLabel.Text = "出题模式:"

        '下面的数据重新计算
        shitizhengqueshuliang = 0
        ' Counters restart at zero so the next exam's correct, wrong and completed labels count
        ' from scratch.
        shiticuowushuliang = 0
        tiaoguoshitishuliang = 0
        wanchengshitishuliang = 0
        kaishishijian = ""
        tijiaoshijian = ""

        kaoshizhuangtaiLabel.Text = "考试状态:"
        ' With TabStop off, the Tab key skips the emptied option buttons.
        RadioButton1.TabStop = False
        RadioButton2.TabStop = False
        RadioButton3.TabStop = False
        RadioButton4.TabStop = False

        shitizhongshuLabel.Text = "试题总数:" '试题总数:000

        ' Clears both right/wrong radio buttons so neither stays selected after leaving.
        zhengqueRadioButton.Checked = False
        cuowuRadioButton.Checked = False


    End Sub

    ''' <summary>
    ''' Grades the first option. Order matters: the error table is counted before grading so the new
    ''' record number can be computed. Row a1 is graded and recorded before a1 moves, and only then
    ''' is the next row loaded into the shared question fields and onto the buttons.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        'RadioButton1
        '(判断正确与否+)是将错题记录入"单选题错题记录"表名的数据中
        If kaishikaoshiButton.Enabled Then
            ' While the start button is still enabled no exam is running, so the click is ignored
            ' and nothing is counted.
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        '修改Datacmd的查询
        Datacmd.CommandText = "select * from danxuanticuotijilu"
        ' Datacmd and datacmd name the same shared command, because Visual Basic is
        ' case-insensitive. A previous wrong answer left its insert text in it, so the select text
        ' must be set again before Fill.
        Datacmd.Connection = datas
        Dataada.SelectCommand = Datacmd
        ' Reset drops both rows and columns, so the count below reflects only this fill and not an
        ' accumulation over clicks.
        Me.cuotiguanlishujujilu.Reset()
        Dataada.Fill(cuotiguanlishujujilu)
        ' For example, 5 existing error rows give the next record 编号 6 below.
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count

        ' a1 is the row on screen. Past the last row (a1 = danxuanshitizhs) every click exits here.
        If a1 > danxuanshitizhs - 1 Then
            ' Example: with danxuanshitizhs = 10 and the last question already answered, a1 is 10,
            ' and 10 > 9 stops here without counting again.
            MsgBox("单选题没有试题内容了", , "提示")
            Exit Sub
        End If

        ' Grading is a plain string comparison of the button caption with the answer column of the
        ' current row, so answers must be stored exactly as the option text.
        If RadioButton1.Text = danxuanshitidaan Then
            shitizhengqueshuliang += 1
            huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            ' The progress bar shows the current question's 题号, not the number answered; the bar's
            ' Maximum must cover every 题号 or setting Value throws.
            jindutiaoProgressBar1.Value = dsth
        End If

        ' Nothing in the branch above changes danxuanshitidaan, so exactly one of the two tests is
        ' true for every click.
        If RadioButton1.Text <> danxuanshitidaan Then
            shiticuowushuliang += 1
            huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth

            ' The record fields are copied from databiaoge row a1, which still holds the question
            ' being answered because a1 advances only after recording. Columns 1 to 7 hold 题号,
            ' content, four options and the correct answer.
            cuotibianhao = cuotijiluzhs + 1
            cuotitihao = databiaoge.Rows(a1).Item(1)
            cuotishitineirong = databiaoge.Rows(a1).Item(2)

            cuotimoshidxx1 = databiaoge.Rows(a1).Item(3)
            cuotimoshidxx2 = databiaoge.Rows(a1).Item(4)
            cuotimoshidxx3 = databiaoge.Rows(a1).Item(5)
            cuotimoshidxx4 = databiaoge.Rows(a1).Item(6)
            cuotidatijieguo = RadioButton1.Text
            cuotizhengquedaan = databiaoge.Rows(a1).Item(7)
            ' The timestamp is built from separate parts with no zero padding, so a single-digit
            ' month or minute appears as one digit, with Chinese unit characters between the
            ' parts.
            cuotijilushijian = Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"

            '顺序记录入数据库
            datas.Open()
            ' The connection is opened just for this insert and closed in Finally, so a failed
            ' insert still releases it. The exception itself leaves the click handler, and the
            ' question does not advance.
            Try
                ' The ? markers are positional: values bind in the order the AddWithValue calls
                ' run, so that order must match the column list; the @ names only label them.
                datacmd.CommandText = "insert into danxuanticuotijilu(编号,题号,试题内容,试题选项一,试题选项二,试题选项三,试题选项四,答题结果,正确答案,记录时间) values(?,?,?,?,?,?,?,?,?,?)"
                ' Clearing first removes any parameters left on the shared command; the Clear
                ' after execution lets the next Fill run its select with no leftover parameters.
                datacmd.Parameters.Clear()
                datacmd.Parameters.AddWithValue("@编号", CStr(cuotibianhao))
                datacmd.Parameters.AddWithValue("@题号", CStr(cuotitihao))
                datacmd.Parameters.AddWithValue("@试题内容", cuotishitineirong)
                datacmd.Parameters.AddWithValue("@试题选项一", cuotimoshidxx1)
                datacmd.Parameters.AddWithValue("@试题选项二", cuotimoshidxx2)
                datacmd.Parameters.AddWithValue("@试题选项三", cuotimoshidxx3)
                datacmd.Parameters.AddWithValue("@试题选项四", cuotimoshidxx4)
                datacmd.Parameters.AddWithValue("@答题结果", cuotidatijieguo)
                datacmd.Parameters.AddWithValue("@正确答案", cuotizhengquedaan)
                datacmd.Parameters.AddWithValue("@记录时间", cuotijilushijian)
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datacmd.Parameters.Clear()
            Finally
                datas.Close()
            End Try

        End If

        ' Advance to the next row. If a1 passes the last index (for example, a1 becomes 10 with 10
        ' questions), the message shows and the answered question stays on screen; later clicks
        ' stop at the guard above.
        a1 = a1 + 1
        If a1 > danxuanshitizhs - 1 Then MsgBox("单选题没有试题内容了", , "提示") : Exit Sub
        ' Loads the new row into the shared fields: danxuanshitidaan becomes the answer the next
        ' click is graded against, and dsth becomes the value the progress bar takes then.
        dstbh = databiaoge.Rows(a1).Item(0)
        dsth = databiaoge.Rows(a1).Item(1)
        danxuanshitineirong = databiaoge.Rows(a1).Item(2)
        dxx1 = databiaoge.Rows(a1).Item(3)
        dxx2 = databiaoge.Rows(a1).Item(4)
        dxx3 = databiaoge.Rows(a1).Item(5)
        dxx4 = databiaoge.Rows(a1).Item(6)
        danxuanshitidaan = databiaoge.Rows(a1).Item(7)

        shitibianhaoLabel.Text = "试题编号:" & dsth
        shitineirongLabel.Text = danxuanshitineirong
        RadioButton1.Text = dxx1
        RadioButton2.Text = dxx2
        RadioButton3.Text = dxx3
        RadioButton4.Text = dxx4
        ' Unchecks all four options so the new question starts with no selection shown.
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False


    End Sub

    ''' <summary>
    ''' Same flow as RadioButton1_Click, with RadioButton2's caption as the chosen answer; any
    ''' change to grading, the insert or advancing must be made in each handler alike.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        'RadioButton2
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        '修改Datacmd的查询
        Datacmd.CommandText = "select * from danxuanticuotijilu"
        Datacmd.Connection = datas
        Dataada.SelectCommand = Datacmd
        Me.cuotiguanlishujujilu.Reset()
        Dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count

        ' Same end-of-list guard as in RadioButton1_Click: once a1 has run past the last row,
        ' nothing is graded or recorded.
        If a1 > danxuanshitizhs - 1 Then
            MsgBox("单选题没有试题内容了", , "提示")
            Exit Sub
        End If

        If RadioButton2.Text = danxuanshitidaan Then
            shitizhengqueshuliang += 1
            huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth
        End If

        If RadioButton2.Text <> danxuanshitidaan Then
            shiticuowushuliang += 1
            huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth

            cuotibianhao = cuotijiluzhs + 1
            cuotitihao = databiaoge.Rows(a1).Item(1)
            cuotishitineirong = databiaoge.Rows(a1).Item(2)

            cuotimoshidxx1 = databiaoge.Rows(a1).Item(3)
            cuotimoshidxx2 = databiaoge.Rows(a1).Item(4)
            cuotimoshidxx3 = databiaoge.Rows(a1).Item(5)
            cuotimoshidxx4 = databiaoge.Rows(a1).Item(6)
            ' The recorded 答题结果 is this button's caption, not the option column of the row.
            cuotidatijieguo = RadioButton2.Text
            cuotizhengquedaan = databiaoge.Rows(a1).Item(7)
            cuotijilushijian = Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"

            '顺序记录,记入数据库
            datas.Open()
            Try
                datacmd.CommandText = "insert into danxuanticuotijilu(编号,题号,试题内容,试题选项一,试题选项二,试题选项三,试题选项四,答题结果,正确答案,记录时间) values(?,?,?,?,?,?,?,?,?,?)"
                datacmd.Parameters.Clear()
                datacmd.Parameters.AddWithValue("@编号", CStr(cuotibianhao))
                datacmd.Parameters.AddWithValue("@题号", CStr(cuotitihao))
                datacmd.Parameters.AddWithValue("@试题内容", cuotishitineirong)
                datacmd.Parameters.AddWithValue("@试题选项一", cuotimoshidxx1)
                datacmd.Parameters.AddWithValue("@试题选项二", cuotimoshidxx2)
                datacmd.Parameters.AddWithValue("@试题选项三", cuotimoshidxx3)
                datacmd.Parameters.AddWithValue("@试题选项四", cuotimoshidxx4)
                datacmd.Parameters.AddWithValue("@答题结果", cuotidatijieguo)
                datacmd.Parameters.AddWithValue("@正确答案", cuotizhengquedaan)
                datacmd.Parameters.AddWithValue("@记录时间", cuotijilushijian)
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datacmd.Parameters.Clear()
            Finally
                datas.Close()
            End Try
        End If

        ' The advance and reload below mirror RadioButton1_Click, so all three buttons leave a1
        ' and the shared fields in the same state.
        a1 = a1 + 1
        If a1 > danxuanshitizhs - 1 Then MsgBox("单选题没有试题内容了", , "提示") : Exit Sub
        dstbh = databiaoge.Rows(a1).Item(0)
        dsth = databiaoge.Rows(a1).Item(1)
        danxuanshitineirong = databiaoge.Rows(a1).Item(2)
        dxx1 = databiaoge.Rows(a1).Item(3)
        dxx2 = databiaoge.Rows(a1).Item(4)
        dxx3 = databiaoge.Rows(a1).Item(5)
        dxx4 = databiaoge.Rows(a1).Item(6)
        danxuanshitidaan = databiaoge.Rows(a1).Item(7)

        shitibianhaoLabel.Text = "试题编号:" & dsth
        shitineirongLabel.Text = danxuanshitineirong
        RadioButton1.Text = dxx1
        RadioButton2.Text = dxx2
        RadioButton3.Text = dxx3
        RadioButton4.Text = dxx4
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

    End Sub

    ''' <summary>
    ''' Same flow for the third option; the error record's 答题结果 is RadioButton3's caption.
    ''' </summary>
    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        'RadioButton3
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        '修改Datacmd的查询
        Datacmd.CommandText = "select * from danxuanticuotijilu"
        Datacmd.Connection = datas
        Dataada.SelectCommand = Datacmd
        Me.cuotiguanlishujujilu.Reset()
        Dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count

        If a1 > danxuanshitizhs - 1 Then
            MsgBox("单选题没有试题内容了", , "提示")
            Exit Sub
        End If

        If RadioButton3.Text = danxuanshitidaan Then
            shitizhengqueshuliang += 1
            huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth
        End If

        If RadioButton3.Text <> danxuanshitidaan Then
            shiticuowushuliang += 1
            huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
            wanchengshitishuliang += 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth

            cuotibianhao = cuotijiluzhs + 1
            cuotitihao = databiaoge.Rows(a1).Item(1)
            cuotishitineirong = databiaoge.Rows(a1).Item(2)
            cuotimoshidxx1 = databiaoge.Rows(a1).Item(3)
            cuotimoshidxx2 = databiaoge.Rows(a1).Item(4)
            cuotimoshidxx3 = databiaoge.Rows(a1).Item(5)
            cuotimoshidxx4 = databiaoge.Rows(a1).Item(6)
            cuotidatijieguo = RadioButton3.Text
            cuotizhengquedaan = databiaoge.Rows(a1).Item(7)
            cuotijilushijian = Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"

            ' As in the other handlers, the connection is opened outside the Try, so a failure to
            ' open skips the Finally and the insert.
            datas.Open()
            Try
                datacmd.CommandText = "insert into danxuanticuotijilu(编号,题号,试题内容,试题选项一,试题选项二,试题选项三,试题选项四,答题结果,正确答案,记录时间) values(?,?,?,?,?,?,?,?,?,?)"
                datacmd.Parameters.Clear()
                datacmd.Parameters.AddWithValue("@编号", CStr(cuotibianhao))
                datacmd.Parameters.AddWithValue("@题号", CStr(cuotitihao))
                datacmd.Parameters.AddWithValue("@试题内容", cuotishitineirong)
                datacmd.Parameters.AddWithValue("@试题选项一", cuotimoshidxx1)
                datacmd.Parameters.AddWithValue("@试题选项二", cuotimoshidxx2)
                datacmd.Parameters.AddWithValue("@试题选项三", cuotimoshidxx3)
                datacmd.Parameters.AddWithValue("@试题选项四", cuotimoshidxx4)
                datacmd.Parameters.AddWithValue("@答题结果", cuotidatijieguo)
                datacmd.Parameters.AddWithValue("@正确答案", cuotizhengquedaan)
                datacmd.Parameters.AddWithValue("@记录时间", cuotijilushijian)
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                datacmd.Parameters.Clear()
            Finally
                datas.Close()
            End Try
        End If

        a1 = a1 + 1
        If a1 > danxuanshitizhs - 1 Then MsgBox("单选题没有试题内容了", , "提示") : Exit Sub
        dstbh = databiaoge.Rows(a1).Item(0)
        dsth = databiaoge.Rows(a1).Item(1)
        danxuanshitineirong = databiaoge.Rows(a1).Item(2)
        dxx1 = databiaoge.Rows(a1).Item(3)
        dxx2 = databiaoge.Rows(a1).Item(4)
        dxx3 = databiaoge.Rows(a1).Item(5)
        dxx4 = databiaoge.Rows(a1).Item(6)
        danxuanshitidaan = databiaoge.Rows(a1).Item(7)

        shitibianhaoLabel.Text = "试题编号:" & dsth
        shitineirongLabel.Text = danxuanshitineirong
        RadioButton1.Text = dxx1
        RadioButton2.Text = dxx2
        RadioButton3.Text = dxx3
        RadioButton4.Text = dxx4
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

    End Sub

End Class
