' Grades a submitted multiple-choice answer against row a1 of databiaoge, then moves the exam
' session on to the next row or closes it when no rows remain. A submit is accepted only once a
' session is running (the start button is disabled), at least two boxes are ticked, and rows
' remain. A right answer bumps the right and done counters. A wrong one also adds a record to the
' duoxiangxuanzhenticuotijilu table through datacmd, dataada and the datas connection. The
' form-level state shared with the other handlers is the row index a1, the counters, the tick
' count duoxuananniuxzsl and the label texts; the three menu handlers only open other forms.
Partial Public Class Form1
    ''' <summary>
    ''' Grades the current multiple-choice question and advances the session. A question counts as
    ''' right when the number of matched options and the number ticked both equal the answer count
    ''' stored in column 11 of the row. For example, if column 11 holds 2 and checkboxes 1 and 3 are
    ''' ticked and match columns 7 and 9, then 2 = 2 and the answer is right. Row columns are used as
    ''' 0 id, 1 question number, 2 text, 3 to 6 options, 7 to 10 answers, and 11 answer count.
    ''' </summary>
    Private Sub tijiaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tijiaoButton.Click
        ' An enabled start button means no session has begun, so nothing is graded and no counter
        ' or index changes.
        If kaishikaoshiButton.Enabled = True Then
            MsgBox("请先开始多选试题考试", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' The match count is cleared before the four checks so that a rejected or earlier submit
        ' leaves nothing behind.
        xuanzhongzhengqueshuliang = 0
        ' a1 is zero-based and duoxuanshitizhs is the row total, so with 5 rows the last valid
        ' index is 4 and a1 = 5 is refused here before any row is read.
        If a1 > duoxuanshitizhs - 1 Then
            MsgBox("多项选择题没有试题内容了", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' The expected answer count is read before the tick checks, but those checks exit without
        ' using it.
        daanshuliang = databiaoge.Rows(a1).Item(11) '获取试题答案数量
        ' duoxuananniuxzsl is compared with the answer count at the end and reset to 0 whenever a
        ' new question is shown, so here 0 or 1 ticks are refused with no change to the counters
        ' or to a1.
        If duoxuananniuxzsl = 0 Then
            MsgBox("多项选择题没有选择任何选项", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        If duoxuananniuxzsl = 1 Then
            MsgBox("多项选择题要求选中至少2个选项", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        Dim boolcheckbox1 As Boolean
        Dim boolcheckbox2 As Boolean
        Dim boolcheckbox3 As Boolean
        Dim boolcheckbox4 As Boolean
        Dim i1 As Integer
        ' The loop over columns 7 to 10 only decides whether any answer cell is non-empty; the
        ' first non-empty cell ends the loop once the box is ticked. The text is always compared
        ' with the fixed column 7, so option k on screen can match only answer column 6 + k, and a
        ' box that is not ticked lets the loop run out without effect.
        For i1 = 7 To 10
            If Len(databiaoge.Rows(a1).Item(i1).ToString) = 0 Then
                Continue For
            End If

            If CheckBox1.Checked = True Then
                If CheckBox1.Text = databiaoge.Rows(a1).Item(7).ToString Then
                    xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
                    boolcheckbox1 = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next
        ' Same gate as above, with CheckBox2 matched only against column 8.
        For i1 = 7 To 10
            If Len(databiaoge.Rows(a1).Item(i1).ToString) = 0 Then
                Continue For
            End If

            If CheckBox2.Checked = True Then
                If CheckBox2.Text = databiaoge.Rows(a1).Item(8).ToString Then
                    xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
                    boolcheckbox2 = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next
        ' Same gate, with CheckBox3 matched only against column 9.
        For i1 = 7 To 10
            If Len(databiaoge.Rows(a1).Item(i1).ToString) = 0 Then
                Continue For
            End If

            If CheckBox3.Checked = True Then
                If CheckBox3.Text = databiaoge.Rows(a1).Item(9).ToString Then
                    xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
                    boolcheckbox3 = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next

        ' Same gate, with CheckBox4 matched only against column 10.
        For i1 = 7 To 10
            If Len(databiaoge.Rows(a1).Item(i1).ToString) = 0 Then
                Continue For
            End If

            If CheckBox4.Checked = True Then
                If CheckBox4.Text = databiaoge.Rows(a1).Item(10).ToString Then
                    xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
                    boolcheckbox4 = True
                    Exit For
                Else
                    Exit For
                End If
            End If
        Next
        ' Both tests are needed because the match count alone ignores extra ticks: with column 11
        ' holding 2, three ticked boxes of which two match give 2 = 2 for matches but 3 ≠ 2 for
        ' ticks, so the answer is graded wrong.
        If xuanzhongzhengqueshuliang = daanshuliang And duoxuananniuxzsl = daanshuliang Then
            shitizhengque = True
            shitizhengqueshuliang = shitizhengqueshuliang + 1
            huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
            wanchengshitishuliang = wanchengshitishuliang + 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            ' a1 only ever grows, so a graded question is not shown again in this session.
            a1 = a1 + 1
            ' After the last question, the form is returned to its pre-session state. The start
            ' button stays off until 提交试卷 or 退出考场, and the check above refuses further
            ' submits. The right, wrong and done counts stay for 提交试卷.
            If a1 > duoxuanshitizhs - 1 Then
                MsgBox("多项选择题没有试题内容了", MsgBoxStyle.OkOnly, "提示")
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = False
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                CheckBox1.Text = "多选一"
                CheckBox2.Text = "多选二"
                CheckBox3.Text = "多选三"
                CheckBox4.Text = "多选四"
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                duoxuananniuxzsl = 0
                Exit Sub
            Else
                ' Loads the next row into the option boxes and labels, using the same column
                ' layout as grading: 0 id, 1 number, 2 text, 3 to 6 options.
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                duoxuanshitineirong = databiaoge.Rows(a1).Item(2)
                dxx1 = databiaoge.Rows(a1).Item(3)
                dxx2 = databiaoge.Rows(a1).Item(4)
                dxx3 = databiaoge.Rows(a1).Item(5)
                dxx4 = databiaoge.Rows(a1).Item(6)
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
                ' Builds the start time with no zero padding, so 9:05:07 on 3 March 2024 becomes
                ' 2024年3月3日9时5分7秒.
                Dim n6(11) As String
                n6(0) = DateTime.Now.Date.Year.ToString
                n6(1) = "年"
                n6(2) = DateTime.Now.Date.Month.ToString
                n6(3) = "月"
                n6(4) = DateTime.Now.Date.Day.ToString
                n6(5) = "日"
                n6(6) = DateTime.Now.Hour.ToString
                n6(7) = "时"
                n6(8) = DateTime.Now.Minute.ToString
                n6(9) = "分"
                n6(10) = DateTime.Now.Second.ToString
                n6(11) = "秒"
                kaishishijian = String.Concat(n6)
                ' The question number in column 1 drives the progress bar, so it must lie within
                ' the bar's Minimum and Maximum or the assignment throws.
                jindutiaoProgressBar1.Value = dsth
                ' Clearing the ticks and zeroing the tick count readies the next question, so the
                ' checks at the top apply afresh.
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                duoxuananniuxzsl = 0
            End If
        Else
            ' The wrong-answer counter and the done counter are raised before the database work,
            ' so they stay raised even if the insert below fails.
            shiticuowushuliang = shiticuowushuliang + 1
            huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
            wanchengshitishuliang = wanchengshitishuliang + 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            ' The whole error table is read only to count its rows for the new record number.
            datacmd.CommandText = "select * from duoxiangxuanzhenticuotijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Reset empties the table first, so the row count reflects only this read and not
            ' earlier fills.
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count  '获取错题记录表的行数，即已有的错题记录总条数
            ' The connection is closed after the count and reopened before the insert.
            datas.Close()
            ' A table holding 5 records gives the new record number 6.
            cuotibianhao = cuotijiluzhs + 1 '错题编号借已有错题记录总条数在加1作为新的编号
            cuotitihao = databiaoge.Rows(a1).Item(1)
            cuotishitineirong = databiaoge.Rows(a1).Item(2)
            dxx1 = databiaoge.Rows(a1).Item(3)
            dxx2 = databiaoge.Rows(a1).Item(4)
            dxx3 = databiaoge.Rows(a1).Item(5)
            dxx4 = databiaoge.Rows(a1).Item(6)
            ' Each record written by this branch is marked with the fixed result text 错误.
            cuotidatijieguo = "错误"
            shitidaan1 = databiaoge.Rows(a1).Item(7)
            shitidaan2 = databiaoge.Rows(a1).Item(8)
            shitidaan3 = databiaoge.Rows(a1).Item(9)
            shitidaan4 = databiaoge.Rows(a1).Item(10)
            ' The record time uses the same unpadded year-to-second format as the start time.
            Dim n4(11) As String
            n4(0) = DateTime.Now.Date.Year.ToString
            n4(1) = "年"
            n4(2) = DateTime.Now.Date.Month.ToString
            n4(3) = "月"
            n4(4) = DateTime.Now.Date.Day.ToString
            n4(5) = "日"
            n4(6) = DateTime.Now.Hour.ToString
            n4(7) = "时"
            n4(8) = DateTime.Now.Minute.ToString
            n4(9) = "分"
            n4(10) = DateTime.Now.Second.ToString
            n4(11) = "秒"
            cuotijilushijian = String.Concat(n4)
            ' The Try/Finally closes the connection even if the insert throws; the exception still
            ' leaves the handler, so a1 is not advanced and the same question stays on screen.
            datas.Open()
            Try
                datacmd.Parameters.Clear()
                ' The ? placeholders bind by position, so the order of the AddWithValue calls
                ' below must follow the column list; the @ names play no part in the binding.
                datacmd.CommandText = "insert into duoxiangxuanzhenticuotijilu(编号,题号,试题内容,试题选项一,试题选项二,试题选项三,试题选项四,答题结果,试题答案1,试题答案2,试题答案3,试题答案4,记录时间) values(?,?,?,?,?,?,?,?,?,?,?,?,?)"
                datacmd.Parameters.AddWithValue("@bianhao", CStr(cuotibianhao))
                datacmd.Parameters.AddWithValue("@tihao", CStr(cuotitihao))
                datacmd.Parameters.AddWithValue("@neirong", cuotishitineirong)
                datacmd.Parameters.AddWithValue("@xuanxiang1", dxx1)
                datacmd.Parameters.AddWithValue("@xuanxiang2", dxx2)
                datacmd.Parameters.AddWithValue("@xuanxiang3", dxx3)
                datacmd.Parameters.AddWithValue("@xuanxiang4", dxx4)
                datacmd.Parameters.AddWithValue("@jieguo", cuotidatijieguo)
                datacmd.Parameters.AddWithValue("@daan1", shitidaan1)
                datacmd.Parameters.AddWithValue("@daan2", shitidaan2)
                datacmd.Parameters.AddWithValue("@daan3", shitidaan3)
                datacmd.Parameters.AddWithValue("@daan4", shitidaan4)
                datacmd.Parameters.AddWithValue("@shijian", cuotijilushijian)
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                ' Clearing the parameters after the run keeps them from carrying into the next use
                ' of the shared datacmd.
                datacmd.Parameters.Clear()
            Finally
                datas.Close()
            End Try
            ' A wrong question is passed over just like a right one, so each row is graded at most
            ' once per session.
            a1 = a1 + 1
            ' Past the last row, the form is reset the same way as after a right answer: timers
            ' off, labels and boxes back to their placeholder text, and the tick count zeroed.
            If a1 > duoxuanshitizhs - 1 Then
                MsgBox("多项选择题没有试题内容了", MsgBoxStyle.OkOnly, "提示")
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                zantingkaoshiButton.Enabled = False
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                CheckBox1.Text = "多选一"
                CheckBox2.Text = "多选二"
                CheckBox3.Text = "多选三"
                CheckBox4.Text = "多选四"
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                duoxuananniuxzsl = 0
                Exit Sub
            Else
                ' The next row is shown, the timers restart and a new start time is stamped, the
                ' same as after a right answer.
                xianzaishijianTimer1.Enabled = True
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                duoxuanshitineirong = databiaoge.Rows(a1).Item(2)
                dxx1 = databiaoge.Rows(a1).Item(3)
                dxx2 = databiaoge.Rows(a1).Item(4)
                dxx3 = databiaoge.Rows(a1).Item(5)
                dxx4 = databiaoge.Rows(a1).Item(6)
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
                Dim n7(11) As String
                n7(0) = DateTime.Now.Date.Year.ToString
                n7(1) = "年"
                n7(2) = DateTime.Now.Date.Month.ToString
                n7(3) = "月"
                n7(4) = DateTime.Now.Date.Day.ToString
                n7(5) = "日"
                n7(6) = DateTime.Now.Hour.ToString
                n7(7) = "时"
                n7(8) = DateTime.Now.Minute.ToString
                n7(9) = "分"
                n7(10) = DateTime.Now.Second.ToString
                n7(11) = "秒"
                kaishishijian = String.Concat(n7)
                ' As above, the question number must fit the progress bar's range.
                jindutiaoProgressBar1.Value = dsth
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                ' A zero tick count makes the next submit fail the top checks until boxes are
                ' ticked again.
                duoxuananniuxzsl = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each of the three menu handlers below only calls Show on another form, which opens it
    ''' modelessly beside this one.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        jiaoyukaoshifuxizhulishiyongjilu.Show()
    End Sub
    ''' <summary>
    ''' Opens the jiaoyukaoshifuxizhulikaoshijilu form the same way.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        jiaoyukaoshifuxizhulikaoshijilu.Show()
    End Sub
    ''' <summary>
    ''' Opens the chengjitongji form the same way.
    ''' </summary>
    Private Sub MenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem16.Click
        chengjitongji.Show()
    End Sub
End Class
