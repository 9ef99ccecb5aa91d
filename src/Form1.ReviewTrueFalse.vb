' Scores true/false answers while the user reviews stored wrong true/false questions. Each of the
' two answer radio buttons has a Click handler that reloads the wrong-question table and compares
' the clicked button's caption with the stored answer pdtdaan. It then updates the correct, wrong
' and completed counters and their labels, and loads the next question. Both handlers share Form1
' state: the cursor a1, the current-question fields dstbh, dsth, dstnr and pdtdaan, the counters,
' and the mode strings shitiliexing and chutimoshizhuangtai. In "顺序模式" the next row is Rows(a1);
' in "随机模式" a row is drawn at random, while a1 only counts answers toward the stop.
Partial Public Class Form1
    ''' <summary>
    ''' Handles a click on the panduancuoticuowuRadioButton answer. The clicked button's Text is the
    ''' user's answer, so the answer column read into pdtdaan must hold exactly the same text as the
    ''' button captions for a match.
    ''' </summary>
    Private Sub panduancuoticuowuRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panduancuoticuowuRadioButton.Click
        ' An enabled kaishikaoshiButton means the exam has not been started, so the click is
        ' rejected with a prompt before any data is read or any counter changes.
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        ' The table is queried again on every click rather than cached, so cuotijiluzhs always
        ' reflects the current number of stored wrong true/false records.
        datacmd.CommandText = "select * from panduanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset clears both the rows and the columns of cuotiguanlishujujilu, so Fill rebuilds the
        ' schema and the rows stay in the order the query returns them; without it Fill would
        ' merge into the old contents.
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        ' cuotijiluzhs is the row count that every bounds check below compares a1 against.
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
        ' Only the "判断错题" question type is handled here; for any other value of shitiliexing the
        ' reload above still happens but nothing is scored.
        If shitiliexing = "判断错题" Then
            ' Guard for a cursor already past the end: a1 > cuotijiluzhs - 1 is the same as a1 >=
            ' cuotijiluzhs. For example, with 3 rows and a1 = 3 the message shows and the click is
            ' ignored; with an empty table any a1 of 0 or more stops here.
            If a1 > cuotijiluzhs - 1 Then MsgBox("判断错题没有试题内容了", , "提示") : Exit Sub
            If chutimoshizhuangtai = "顺序模式" Then
                ' Scoring only happens when the button ends up checked; the inner If and ElseIf
                ' test equal and not-equal, so exactly one of the two paths runs.
                If panduancuoticuowuRadioButton.Checked Then
                    If panduancuoticuowuRadioButton.Text = pdtdaan Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        ' The progress bar is set from dstbh, the first column of the question
                        ' just answered, and not from the answer count; ProgressBar raises
                        ' ArgumentOutOfRangeException if this value lies outside its Minimum and
                        ' Maximum.
                        jindutiaoProgressBar1.Value = dstbh
                        ' Advance the cursor before the bounds check so that the row read below is
                        ' the next question, not the one just answered.
                        a1 = a1 + 1
                        ' End of the list: with 5 rows, answering the question at a1 = 4 makes a1
                        ' = 5 > 4, so the form is blanked instead of reading Rows(5), which does
                        ' not exist. Only labels and radio buttons are cleared; a1 and the counter
                        ' fields keep their values.
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If
                        ' Load the next question from row a1: column 0 into dstbh, column 1 into
                        ' dsth, column 2 into dstnr, and column 4 into pdtdaan as the expected
                        ' answer for the next click.
                        dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        ' Clearing both buttons leaves the new question unanswered; setting
                        ' Checked in code raises CheckedChanged, not Click, so this handler is not
                        ' re-entered.
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False
                    ' Wrong-answer path. It follows the same steps as the correct path but
                    ' increments shiticuowushuliang.

                    ElseIf panduancuoticuowuRadioButton.Text <> pdtdaan Then
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If
                        dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False

                    End If
                End If
            End If
            ' The random-mode block is a separate If, not an ElseIf, but the two mode strings
            ' differ, so at most one of the two blocks runs per click.
            If chutimoshizhuangtai = "随机模式" Then
                If panduancuoticuowuRadioButton.Checked Then
                    If panduancuoticuowuRadioButton.Text = pdtdaan Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        ' In random mode a1 does not select the row; it only counts answered
                        ' questions so that the same end-of-list stop fires after cuotijiluzhs
                        ' answers.
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If

                        ' Randomize reseeds Rnd from the system timer, so the sequence of drawn
                        ' rows differs between runs.
                        Randomize()
                        ' Rnd returns a value in [0, 1), so the result lies from zhuixiaoshuzhi up
                        ' to zhuidashuzhi - 1. For example, with zhuixiaoshuzhi = 0, zhuidashuzhi
                        ' = 5 and Rnd = 0.73, the value is Int(3.65) = 3.
                        suijishushuzhi = CInt(Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi))
                        ' Same column mapping as the sequential path, but the row comes from
                        ' suijishushuzhi, so the same question can be drawn again.
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False
                    ' Wrong-answer path for random mode. It matches the correct path except that
                    ' shiticuowushuliang is incremented.

                    ElseIf panduancuoticuowuRadioButton.Text <> pdtdaan Then
                        ' Wrong answers in random mode add to shiticuowushuliang and to the
                        ' completed count, leaving shitizhengqueshuliang unchanged.
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If

                        ' The next question is drawn the same way as after a correct answer, so a
                        ' wrong answer never repeats the current question on purpose.
                        Randomize()
                        suijishushuzhi = CInt(Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi))
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False

                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handles a click on panduancuotizhengqueRadioButton with the same flow as the handler above;
    ''' this button's Text is the answer compared with pdtdaan.
    ''' </summary>
    Private Sub panduancuotizhengqueRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panduancuotizhengqueRadioButton.Click
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        datacmd.CommandText = "select * from panduanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' As in the other handler, the table is emptied and refilled on every click so that
        ' cuotijiluzhs and the row order come straight from the query.
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
        If shitiliexing = "判断错题" Then
            ' Returns before any scoring when a1 has already reached the row count, for example
            ' after an earlier click finished the list.
            If a1 > cuotijiluzhs - 1 Then MsgBox("判断错题没有试题内容了", , "提示") : Exit Sub
            If chutimoshizhuangtai = "顺序模式" Then
                If panduancuotizhengqueRadioButton.Checked Then
                    ' A match increments shitizhengqueshuliang and the completed count; a mismatch
                    ' goes to the ElseIf branch below.
                    If panduancuotizhengqueRadioButton.Text = pdtdaan Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        ' Records the finished question's column-0 value on the progress bar
                        ' before a1 moves on.
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If
                        ' Rows(a1) is safe to read only because the check just above returned once
                        ' a1 reached cuotijiluzhs.
                        dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False
                    ' Wrong-answer path: shiticuowushuliang and the completed count are incremented.

                    ElseIf panduancuotizhengqueRadioButton.Text <> pdtdaan Then
                        ' Wrong answers update only the wrong counter and the completed counter;
                        ' the correct counter and its label stay as they were.
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        ' The end-of-list stop here blanks the same labels as the other paths and
                        ' leaves a1 at cuotijiluzhs, so later clicks hit the guard at the top.
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuotizhengqueRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If
                        ' Next question in sequential mode, read from the row a1 now points to,
                        ' with pdtdaan becoming the answer expected by the next click.
                        dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False

                    End If
                End If
            End If
            ' Random-mode scoring for this button; counters and the end-of-list test match the
            ' sequential path, and only the choice of the next row differs.
            If chutimoshizhuangtai = "随机模式" Then
                If panduancuotizhengqueRadioButton.Checked Then
                    If panduancuotizhengqueRadioButton.Text = pdtdaan Then
                        shitizhengqueshuliang = shitizhengqueshuliang + 1
                        huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        ' The increment keeps the number of answers in random mode bounded by the
                        ' number of stored records.
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If

                        ' Reseed, then draw a row index between zhuixiaoshuzhi and zhuidashuzhi -
                        ' 1, as in the first handler.
                        Randomize()
                        suijishushuzhi = CInt(Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi))
                        ' The drawn row supplies the question number, the text and the expected
                        ' answer shown after this click.
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False

                    ElseIf panduancuotizhengqueRadioButton.Text <> pdtdaan Then
                        ' Wrong random-mode answer: shiticuowushuliang and the completed count
                        ' both go up by one.
                        shiticuowushuliang = shiticuowushuliang + 1
                        huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                        wanchengshitishuliang = wanchengshitishuliang + 1
                        wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                        jindutiaoProgressBar1.Value = dstbh
                        a1 = a1 + 1
                        If a1 > cuotijiluzhs - 1 Then
                            MsgBox("判断错题没有试题内容了", , "提示")
                            panduancuoticuowuRadioButton.Checked = False
                            panduancuotizhengqueRadioButton.Checked = False
                            huidazhengqueLabel.Text = "回答正确:"
                            huidacuowuLabel.Text = "回答错误:"
                            shitineirongLabel.Text = ""
                            xianzaishijianLabel.Text = "现在时间:"
                            shitibianhaoLabel.Text = "试题编号:"
                            tihaoLabel.Text = "试题题号:"
                            kaoshijishiLabel.Text = "考试计时:"
                            kaoshizhuangtaiLabel.Text = "考试状态:"
                            Exit Sub
                        End If

                        ' A new random row follows a wrong answer just as it does a correct one.
                        Randomize()
                        suijishushuzhi = CInt(Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi))
                        dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                        dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1)
                        dstnr = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2)
                        pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4)
                        shitibianhaoLabel.Text = "试题编号:" & dstbh
                        tihaoLabel.Text = "试题题号:" & dsth
                        shitineirongLabel.Text = dstnr
                        ' Both buttons are cleared so the freshly drawn question starts with no
                        ' selection.
                        panduancuotizhengqueRadioButton.Checked = False
                        panduancuoticuowuRadioButton.Checked = False

                    End If
                End If
            End If
        End If
    End Sub


End Class
