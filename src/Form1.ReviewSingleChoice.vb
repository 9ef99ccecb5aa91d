' Scores answers in a review of wrongly answered single-choice questions, with one Click handler
' for each of two option buttons. Each handler reloads the danxuanticuotijilu table into
' cuotiguanlishujujilu and compares the clicked option's text with the stored answer in dstda. It
' then updates the right, wrong and completed counters and their labels, and shows the next
' question. Both handlers share form-wide state: a1, the counters, dstda and the current question
' fields. Sequential mode takes the next row by a1; random mode draws a row between zhuixiaoshuzhi
' and zhuidashuzhi, while a1 still decides when the review stops.
Partial Public Class Form1
    Private Sub danxuanRadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles danxuanRadioButton1.Click
        ' An enabled start button is taken to mean no exam is running, so the click only shows a
        ' prompt and nothing is loaded or scored.
        If kaishikaoshiButton.Enabled = True Then
            MsgBox("请先开始单选错题考试", MsgBoxStyle.OkOnly, "提示")
        Else
            ' select * means the rows are read by column position below. The table must keep this
            ' layout: 0 is the number, 1 the question number, 2 the text, 3 to 6 the four options
            ' 7 the answer given and 8 the right one.
            datacmd.CommandText = "select * from danxuanticuotijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Reset empties the table before Fill, so repeated clicks do not append the same rows
            ' again; because the table is reloaded on every click, rows added or removed since the
            ' last click change cuotijiluzhs and what each row position points to.
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            ' The row count is the limit that the a1 checks below compare against.
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
            ' Only this question type is handled here; for any other value of shitiliexing the
            ' click reloads the table but scores nothing.
            If shitiliexing = "单选错题" Then
                ' Guard before any scoring: once a1 has reached the row count (e.g. a1 = 5 with 5
                ' rows), every later click just repeats this message, so the counters cannot grow
                ' past the last question. With an empty table the limit is -1, so any a1 of zero
                ' or more stops here.
                If a1 > cuotijiluzhs - 1 Then MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示") : Exit Sub
                ' The two mode checks are separate Ifs on the same string, so a mode value other
                ' than these two leaves the click unscored.
                If chutimoshizhuangtai = "顺序模式" Then
                    '顺序模式的内容
                    If danxuanRadioButton1.Text = dstda Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        ' The bar gets the number of the question just answered, read before dstbh
                        ' is replaced below, so every number in column 0 has to lie within the
                        ' bar's Minimum and Maximum or setting Value throws.
                        jindutiaoProgressBar1.Value = dstbh
                        ' a1 advances before the next row is read, and the check right after stops
                        ' at the end: with 5 rows and a1 moving from 4 to 5, the last answer is
                        ' already counted but its question stays on screen.
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        ' The next row is copied into the shared fields first and then onto the
                        ' labels and buttons, so dstda now holds the answer that the following
                        ' click is checked against.
                        dstbh = cuotiguanlishujujilu.Rows(a1)(0)
                        dsth = cuotiguanlishujujilu.Rows(a1)(1)
                        danxuanshitineirong = cuotiguanlishujujilu.Rows(a1)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1)(6)
                        dstda = cuotiguanlishujujilu.Rows(a1)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = danxuanshitineirong
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    ElseIf danxuanRadioButton1.Text <> dstda Then
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        dstbh = cuotiguanlishujujilu.Rows(a1)(0)
                        dsth = cuotiguanlishujujilu.Rows(a1)(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1)(6)
                        dstda = cuotiguanlishujujilu.Rows(a1)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    End If
                End If
                ' Random mode scores the same way as sequential mode and differs only in how the
                ' next row is chosen.
                If chutimoshizhuangtai = "随机模式" Then
                    '随机模式的内容
                    If danxuanRadioButton1.Text = dstda Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        ' a1 is still advanced here even though it does not choose the row; in
                        ' this mode it only counts the questions asked, so the review stops once
                        ' a1 reaches the row count, and the same row may have been shown more than
                        ' once by then.
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        ' Randomize reseeds the generator from the system timer on each call.
                        Randomize()
                        ' Int floors (max - min) * Rnd() + min, and Rnd lies in [0, 1), so the
                        ' result runs from zhuixiaoshuzhi up to zhuidashuzhi - 1. For example, min
                        ' 0 and max 5 with Rnd 0.99 gives Int(4.95) = 4, so max itself is never
                        ' drawn.
                        suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                        ' The drawn value is used directly as a row position in the table just
                        ' loaded, so the range zhuixiaoshuzhi to zhuidashuzhi - 1 has to stay
                        ' within 0 to cuotijiluzhs - 1.
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi)(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi)(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi)(6)
                        dstda = cuotiguanlishujujilu.Rows(suijishushuzhi)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    ElseIf danxuanRadioButton1.Text <> dstda Then
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        ' As in the right-answer branch, the bar shows the number of the question
                        ' just answered, which in this mode was itself a random row.
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        ' The draw happens only after the end check, so the click that reaches the
                        ' limit stops before another row is picked.
                        Randomize()
                        suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi)(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi)(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi)(6)
                        dstda = cuotiguanlishujujilu.Rows(suijishushuzhi)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same procedure as the first option's handler, but it checks danxuanRadioButton2's text
    ''' instead; the two handlers are duplicated line for line, so any change to loading, scoring or
    ''' the random draw must be made in both to keep the buttons consistent.
    ''' </summary>
    Private Sub danxuanRadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles danxuanRadioButton2.Click
        If kaishikaoshiButton.Enabled = True Then
            MsgBox("请先开始单选错题考试", MsgBoxStyle.OkOnly, "提示")
        Else
            ' This button also reloads the table on each click, so its check sees the same table
            ' contents that a click on the first option would see at that moment.
            datacmd.CommandText = "select * from danxuanticuotijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
            If shitiliexing = "单选错题" Then
                ' Same end guard as in the first handler: once a1 is at or past the row count, the
                ' click only shows the message.
                If a1 > cuotijiluzhs - 1 Then MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示") : Exit Sub
                If chutimoshizhuangtai = "顺序模式" Then
                    '顺序模式的内容
                    If danxuanRadioButton2.Text = dstda Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        ' The number of the question just answered, taken before the next row
                        ' replaces dstbh.
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        dstbh = cuotiguanlishujujilu.Rows(a1)(0)
                        dsth = cuotiguanlishujujilu.Rows(a1)(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1)(6)
                        ' Sets the answer that the next click on any option button will be
                        ' compared with.
                        dstda = cuotiguanlishujujilu.Rows(a1)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    ElseIf danxuanRadioButton2.Text <> dstda Then
                        ' Both branches raise wanchengshitishuliang, so the completed count goes
                        ' up by one for each scored click, whichever way the click is judged.
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        dstbh = cuotiguanlishujujilu.Rows(a1)(0)
                        dsth = cuotiguanlishujujilu.Rows(a1)(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1)(6)
                        dstda = cuotiguanlishujujilu.Rows(a1)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    End If
                End If
                ' Random mode for this button: the scoring is identical, and the next row comes
                ' from the random draw instead of a1.
                If chutimoshizhuangtai = "随机模式" Then
                    '随机模式的内容
                    If danxuanRadioButton2.Text = dstda Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        Randomize()
                        ' Same draw as in the first handler, a whole number from zhuixiaoshuzhi to
                        ' zhuidashuzhi - 1, drawn independently each time, so a row can repeat.
                        suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi)(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi)(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi)(6)
                        dstda = cuotiguanlishujujilu.Rows(suijishushuzhi)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    ElseIf danxuanRadioButton2.Text <> dstda Then
                        ' Wrong-answer path in random mode, the complement of the test above.
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        ' a1 is only a question counter here; the end check that follows is the
                        ' only thing that stops a random review.
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                            Exit Sub
                        End If
                        Randomize()
                        ' The new row is drawn only after the end check passes, so once the limit
                        ' is reached no further row is loaded.
                        suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi)(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi)(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi)(2)
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi)(3)
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi)(4)
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi)(5)
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi)(6)
                        ' The freshly drawn row's answer becomes dstda for the next click.
                        dstda = cuotiguanlishujujilu.Rows(suijishushuzhi)(8)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        danxuanRadioButton1.Text = cuotimoshidxx1
                        danxuanRadioButton2.Text = cuotimoshidxx2
                        danxuanRadioButton3.Text = cuotimoshidxx3
                        danxuanRadioButton4.Text = cuotimoshidxx4
                    End If
                End If
            End If
        End If
    End Sub
End Class
