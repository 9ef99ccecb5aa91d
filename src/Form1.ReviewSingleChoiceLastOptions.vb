' Runs the wrong-question review for single-choice items, judging picks of the third and fourth
' options and counting ticks on a multi-choice box. Each option click re-reads the
' danxuanticuotijilu table into cuotiguanlishujujilu. It then scores the shown question against
' the answer held in dstda and loads the next row into the labels and option buttons. The
' form-level fields a1, dstda and the counters carry state from one click to the next. The exam
' must already be running, which the code reads from kaishikaoshiButton being disabled. Otherwise
' every click is refused.
Partial Public Class Form1
    ''' <summary>
    ''' Scores a pick of option 3, then shows the next question. In "顺序模式" that is row a1; in "随机模式"
    ''' it is a random row.
    ''' </summary>
    Private Sub danxuanRadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles danxuanRadioButton3.Click
        ' While the start button is still enabled, the row counters and a1 are not meant to be
        ' touched. So the click only shows a prompt and leaves all state as it was.
        If kaishikaoshiButton.Enabled = True Then
            MsgBox("请先开始单选错题考试", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        ' Re-reading the table on every click means rows added to or removed from the
        ' wrong-question table between answers change cuotijiluzhs right away.
        datacmd.CommandText = "select * from danxuanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Fill adds rows to what the table already holds. Without the Reset, each click could
        ' stack another copy of the records and inflate the row count.
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
        If shitiliexing = "单选错题" Then
            ' This guards a click made after the last question was already scored. With 5 rows, a1
            ' becomes 5 after the fifth answer, and 5 > 4 stops here before any counter changes.
            ' So extra clicks do not add to the totals.
            If a1 > cuotijiluzhs - 1 Then MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示") : Exit Sub
            If chutimoshizhuangtai = "顺序模式" Then
                ' The answer is judged by exact string equality between the option's displayed
                ' text and column 8. Any difference in whitespace or punctuation counts as wrong.
                If danxuanRadioButton3.Text = dstda Then
                    ' The right, wrong and completed counters are shown again on every answer, so
                    ' the labels always match the fields.
                    shitizhengqueshuliang = shitizhengqueshuliang + 1
                    huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                    wanchengshitishuliang = wanchengshitishuliang + 1
                    wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                    ' The bar is set from column 0 of the question just answered, not from the
                    ' completed count.
                    jindutiaoProgressBar1.Value = dstbh
                    ' After the increment, a1 is checked again before any row is read. Rows(a1)
                    ' with a1 equal to the row count would throw, so the last question stays on
                    ' screen along with the prompt.
                    a1 = a1 + 1
                    If a1 > cuotijiluzhs - 1 Then
                        MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示")
                        Exit Sub
                    End If
                    ' Columns 0–6 give number, item number, text and the four options, and column
                    ' 8 is the answer. Column 7 is not read for single-choice items.
                    dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(a1).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    ' This overwrites the text that was just compared. The comparison must stay
                    ' above this reload, or the pick would be judged against the next question.
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    danxuanRadioButton4.Text = cuotimoshidxx4
                Else
                    ' The wrong branch differs from the right one only in which counter goes up.
                    ' The advance and reload steps are the same.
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
                    dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(a1).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    danxuanRadioButton4.Text = cuotimoshidxx4
                End If
            End If
            ' Random mode keeps a1 only as a count of answered questions. The row shown is picked
            ' by suijishushuzhi, so the session still ends after as many answers as the table has
            ' rows.
            If chutimoshizhuangtai = "随机模式" Then
                If danxuanRadioButton3.Text = dstda Then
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
                    ' Randomize reseeds Rnd from the system timer, so each run draws a different
                    ' sequence.
                    Randomize()
                    ' Rnd returns a value in [0, 1), so the result runs from zhuixiaoshuzhi to
                    ' zhuidashuzhi − 1. With bounds 0 and 10 it yields 0–9. It must stay below
                    ' cuotijiluzhs, or Rows throws.
                    suijishushuzhi = CInt(Int(((zhuidashuzhi - zhuixiaoshuzhi) * Rnd()) + zhuixiaoshuzhi))
                    ' Nothing marks rows already shown, so the same question can be drawn more
                    ' than once while others never appear.
                    dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    danxuanRadioButton4.Text = cuotimoshidxx4
                Else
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
                    Randomize()
                    suijishushuzhi = CInt(Int(((zhuidashuzhi - zhuixiaoshuzhi) * Rnd()) + zhuixiaoshuzhi))
                    dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)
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
    End Sub

    ''' <summary>
    ''' Same flow as the option 3 handler, but it tests danxuanRadioButton4.Text. Changes to the
    ''' scoring or reload steps have to be made in both handlers to keep them alike.
    ''' </summary>
    Private Sub danxuanRadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles danxuanRadioButton4.Click
        If kaishikaoshiButton.Enabled = True Then
            MsgBox("请先开始单选错题考试", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If
        datacmd.CommandText = "select * from danxuanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' The table is cleared and refilled here for the same reason as in the option 3 handler.
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
        If shitiliexing = "单选错题" Then
            ' A click made after the last question stops here without scoring, matching the option
            ' 3 handler.
            If a1 > cuotijiluzhs - 1 Then MsgBox("没有单选错题试题内容了", MsgBoxStyle.OkOnly, "提示") : Exit Sub
            If chutimoshizhuangtai = "顺序模式" Then
                ' The comparison is exact string equality. It has to come before the reload below,
                ' which rewrites this button's text.
                If danxuanRadioButton4.Text = dstda Then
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
                    dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(a1).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    ' Option 4 text is replaced last. The row index a1 has already been checked
                    ' above, so all seven reads stay in range.
                    danxuanRadioButton4.Text = cuotimoshidxx4
                Else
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
                    dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(a1).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    danxuanRadioButton4.Text = cuotimoshidxx4
                End If
            End If
            ' Random mode for option 4 uses the same bounds and index formula as for option 3.
            If chutimoshizhuangtai = "随机模式" Then
                If danxuanRadioButton4.Text = dstda Then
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
                    ' The same limits apply: the result must stay below the freshly read row
                    ' count.
                    suijishushuzhi = CInt(Int(((zhuidashuzhi - zhuixiaoshuzhi) * Rnd()) + zhuixiaoshuzhi))
                    dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)
                    shitibianhaoLabel.Text = "试题编号:" & dstbh
                    tihaoLabel.Text = "试题题号:" & dsth
                    shitineirongLabel.Text = dstnr
                    danxuanRadioButton1.Text = cuotimoshidxx1
                    danxuanRadioButton2.Text = cuotimoshidxx2
                    danxuanRadioButton3.Text = cuotimoshidxx3
                    danxuanRadioButton4.Text = cuotimoshidxx4
                Else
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
                    Randomize()
                    suijishushuzhi = CInt(Int(((zhuidashuzhi - zhuixiaoshuzhi) * Rnd()) + zhuixiaoshuzhi))
                    dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                    dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                    dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                    cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3)
                    cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                    cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5)
                    cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6)
                    dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)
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
    End Sub

    ''' <summary>
    ''' Keeps a running count of ticked multi-choice boxes and records two lengths for later use.
    ''' The Click event fires after the check state has toggled, so Checked already shows the new
    ''' state.
    ''' </summary>
    Private Sub duoxuanCheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuanCheckBox1.Click
        ' Ticking adds one to duoxuananniuxzsl and unticking takes one away. The count stays
        ' balanced only if every tick and untick comes through this handler.
        If duoxuanCheckBox1.Checked = True Then
            duoxuananniuxzsl = duoxuananniuxzsl + 1
            ' This stores the length of CheckBox1's text as a string, not the text itself. For
            ' example, a 6-character caption becomes "6".
            shitixuanxiang1 = CheckBox1.Text.Length.ToString
            ' This reads column 7 of row a1, so a1 must be below the current row count or the
            ' lookup throws. A column value "ABD" is stored as "3".
            shitidaan1 = CStr(Len(cuotiguanlishujujilu.Rows(a1).Item(7).ToString))
        End If
        ' Unticking changes only the count. The two length strings keep their last values.
        If duoxuanCheckBox1.Checked = False Then
            duoxuananniuxzsl = duoxuananniuxzsl - 1
        End If
    End Sub

End Class
