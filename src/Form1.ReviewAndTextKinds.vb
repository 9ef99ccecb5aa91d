' Event handlers on the main form that score answers, record wrong answers in the database, switch
' the question area between question kinds and open the management windows. The enabled state of
' kaishikaoshiButton serves as the mode flag: the answer handlers run only while it is disabled
' (an exam is running), and the switching and menu handlers run only while it is enabled.
' databiaoge holds the current kind's question rows and a1 indexes the current row. An answer
' handler compares the chosen text with the stored answer, updates the counters and labels,
' inserts a record when the answer is wrong, then advances a1 and loads the next row into the
' shared fields and controls. Every query goes through the shared datas connection, datacmd
' command and dataada adapter.
Partial Public Class Form1


    ''' <summary>
    ''' Handles picking the fourth option of a single-choice question. The whole answer is this one
    ''' click, so scoring, logging and moving to the next question all happen here.
    ''' </summary>
    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        ' The single-choice wrong-answer table is loaded only to count its rows, because the count
        ' plus one becomes the id of any record inserted below. For example, 7 existing rows give
        ' id 8. Fill opens and closes the connection itself when it finds it closed.
        datacmd.CommandText = "select * from danxuanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count

        ' Rows are indexed 0 to total - 1, so with 20 questions an a1 of 20 means the set is
        ' finished, and the click is ignored without scoring.
        If a1 > danxuanshitizhs - 1 Then
            MsgBox("单选题没有试题内容了", , "提示")
            Exit Sub
        End If
        ' The match is on the option's displayed text, so column 7 must hold the full option text
        ' rather than a letter. The two Ifs test opposite conditions, so exactly one of them runs.
        If RadioButton4.Text = (danxuanshitidaan) Then
            shitizhengqueshuliang = shitizhengqueshuliang + 1
            huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
            wanchengshitishuliang = wanchengshitishuliang + 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            ' The progress bar shows the current question's number from column 1, not the count of
            ' completed questions.
            jindutiaoProgressBar1.Value = dsth
        End If

        If RadioButton4.Text <> (danxuanshitidaan) Then
            shiticuowushuliang = shiticuowushuliang + 1
            huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
            wanchengshitishuliang = wanchengshitishuliang + 1
            wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
            jindutiaoProgressBar1.Value = dsth
            ' The record copies row a1: column 1 is the question number, 2 the text, 3 to 6 the
            ' four options and 7 the correct answer. The chosen option's text is stored as the
            ' given answer.
            cuotibianhao = cuotijiluzhs + 1
            cuotitihao = databiaoge.Rows(a1).Item(1)
            cuotishitineirong = databiaoge.Rows(a1).Item(2)
            cuotimoshidxx1 = databiaoge.Rows(a1).Item(3)
            cuotimoshidxx2 = databiaoge.Rows(a1).Item(4)
            cuotimoshidxx3 = databiaoge.Rows(a1).Item(5)
            cuotimoshidxx4 = databiaoge.Rows(a1).Item(6)
            cuotidatijieguo = RadioButton4.Text
            cuotizhengquedaan = databiaoge.Rows(a1).Item(7)
            ' The timestamp is built from separate parts with no zero padding, so 9 hours, 5
            ' minutes and 3 seconds appear as 9时5分3秒.
            cuotijilushijian = "" + Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + _
           Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + _
           "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"
            ' ExecuteNonQuery needs an open connection, unlike Fill above. The Finally block
            ' closes it even if the insert throws, so later Fill calls again find it closed.
            datas.Open()
            Try
                ' The placeholders are positional: each AddWithValue fills the next "?" in order,
                ' so the ten calls below must match the column list order exactly.
                datacmd.CommandText = "insert into danxuanticuotijilu(编号,题号,试题内容,试题选项一,试题选项二,试题选项三,试题选项四,答题结果,正确答案,记录时间) values(?,?,?,?,?,?,?,?,?,?)"
                ' datacmd is shared with the select queries, so any parameters left from earlier
                ' use are dropped before binding.
                datacmd.Parameters.Clear()
                datacmd.Parameters.AddWithValue("?", CStr(cuotibianhao))
                datacmd.Parameters.AddWithValue("?", CStr(cuotitihao))
                datacmd.Parameters.AddWithValue("?", cuotishitineirong)
                datacmd.Parameters.AddWithValue("?", cuotimoshidxx1)
                datacmd.Parameters.AddWithValue("?", cuotimoshidxx2)
                datacmd.Parameters.AddWithValue("?", cuotimoshidxx3)
                datacmd.Parameters.AddWithValue("?", cuotimoshidxx4)
                datacmd.Parameters.AddWithValue("?", cuotidatijieguo)
                datacmd.Parameters.AddWithValue("?", cuotizhengquedaan)
                datacmd.Parameters.AddWithValue("?", cuotijilushijian)
                datacmd.Connection = datas
                datacmd.ExecuteNonQuery()
                ' Clearing again leaves the shared command with no parameters for the next plain
                ' select.
                datacmd.Parameters.Clear()
            Finally
                datas.Close()
            End Try
        End If

        ' The index advances whether the answer was right or wrong.
        a1 = a1 + 1
        ' After the last question, the previous question's text and options stay on screen.
        If a1 > danxuanshitizhs - 1 Then MsgBox("单选题没有试题内容了", , "提示") : Exit Sub
        ' The next row fills the shared fields that later clicks compare against, then the four
        ' buttons get the new options and are unchecked so nothing looks preselected.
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
        RadioButton1.Text = (dxx1)
        RadioButton2.Text = (dxx2)
        RadioButton3.Text = (dxx3)
        RadioButton4.Text = (dxx4)
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

    End Sub

    ''' <summary>
    ''' Opens a management window, but only when no exam is running.
    ''' </summary>
    Private Sub MenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem11.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If
        panduanguanliku.Show()
    End Sub

    ''' <summary>
    ''' Switches the question area to wrong-answer review. Every answer control is removed, and the
    ''' combo box offers three review lists. No question table is loaded here, unlike the other kind
    ''' switchers.
    ''' </summary>
    Private Sub cuotimoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cuotimoshiButton.Click

        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能换题", , "提示")
            Exit Sub
        End If

        GroupBox2.Controls.Remove(RadioButton1)
        GroupBox2.Controls.Remove(RadioButton2)
        GroupBox2.Controls.Remove(RadioButton3)
        GroupBox2.Controls.Remove(RadioButton4)

        GroupBox2.Controls.Remove(CheckBox1)
        GroupBox2.Controls.Remove(CheckBox2)
        GroupBox2.Controls.Remove(CheckBox3)
        GroupBox2.Controls.Remove(CheckBox4)
        GroupBox2.Controls.Remove(zhengqueRadioButton)
        GroupBox2.Controls.Remove(cuowuRadioButton)

        ' The combo box is taken out first and then added back below, so repeated clicks leave
        ' exactly one copy in GroupBox3.
        GroupBox3.Controls.Remove(cuotiliebiaoComboBox)

        GroupBox2.Controls.Remove(shitidaanxianshiLabel)
        GroupBox2.Controls.Remove(tijiaoButton)

        shitiliexing = "错题模式"
        shitiliexingLabel.Text = "试题类型:错题模式"


        GroupBox3.Controls.Add(cuotiliebiaoComboBox)
        cuotiliebiaoComboBox.Location = New Point(15, 260)
        cuotiliebiaoComboBox.Size = New Size(70, 20)
        cuotiliebiaoComboBox.BringToFront()
        ' The items are cleared before the three entries are added, so clicking this button again
        ' does not duplicate them.
        cuotiliebiaoComboBox.Items.Clear()
        cuotiliebiaoComboBox.Items.Add("判断错题")
        cuotiliebiaoComboBox.Items.Add("单选错题")
        cuotiliebiaoComboBox.Items.Add("多选错题")

        GroupBox2.Controls.Add(tihaoLabel)
        tihaoLabel.Location = New Point(130, 29)
        tihaoLabel.Name = "tihaoLabel"
        tihaoLabel.Size = New Size(100, 20)
        tihaoLabel.TabIndex = 1
        tihaoLabel.Text = "试题题号:"


    End Sub


    ''' <summary>
    ''' Switches to the text-answer kind: all choice and review controls go, the answer display
    ''' label is added, and the question table is reloaded.
    ''' </summary>
    Private Sub mingcijieshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mingcijieshiButton.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能换题", , "提示")
            Exit Sub
        End If
        shitiliexingLabel.Text = "试题类型:名词解释"
        shitiliexing = "名词解释"
        GroupBox2.Controls.Remove(zhengqueRadioButton)
        GroupBox2.Controls.Remove(cuowuRadioButton)
        GroupBox2.Controls.Remove(RadioButton1)
        GroupBox2.Controls.Remove(RadioButton2)
        GroupBox2.Controls.Remove(RadioButton3)
        GroupBox2.Controls.Remove(RadioButton4)
        GroupBox2.Controls.Remove(CheckBox1)
        GroupBox2.Controls.Remove(CheckBox2)
        GroupBox2.Controls.Remove(CheckBox3)
        GroupBox2.Controls.Remove(CheckBox4)
        GroupBox3.Controls.Remove(cuotiliebiaoComboBox)
        GroupBox2.Controls.Remove(shitidaanxianshiLabel)
        GroupBox2.Controls.Remove(tijiaoButton)
        GroupBox2.Controls.Remove(panduancuotizhengqueRadioButton)
        GroupBox2.Controls.Remove(panduancuoticuowuRadioButton)
        GroupBox2.Controls.Remove(danxuanRadioButton1)
        GroupBox2.Controls.Remove(danxuanRadioButton2)
        GroupBox2.Controls.Remove(danxuanRadioButton3)
        GroupBox2.Controls.Remove(danxuanRadioButton4)
        GroupBox2.Controls.Remove(duoxuanCheckBox1)
        GroupBox2.Controls.Remove(duoxuanCheckBox2)
        GroupBox2.Controls.Remove(duoxuanCheckBox3)
        GroupBox2.Controls.Remove(duoxuanCheckBox4)
        GroupBox2.Controls.Remove(duoxuancuotitijiaoButton)

        GroupBox2.Controls.Add(shitidaanxianshiLabel)
        shitidaanxianshiLabel.Location = New Point(25, 270)
        ' This label object is shared with wendaButton_Click, which gives it another name, so Name
        ' reflects whichever kind was chosen last.
        shitidaanxianshiLabel.Name = "mcjsstdaxs"
        shitidaanxianshiLabel.Size = New Size(1035, 126)
        shitidaanxianshiLabel.TabIndex = 1
        shitidaanxianshiLabel.BorderStyle = BorderStyle.None
        shitidaanxianshiLabel.Text = "名词解释参考答案显示:"
        shitidaanxianshiLabel.BringToFront()


        ' The connection is opened explicitly here, so Fill leaves it open and the Close at the
        ' end of the method is what shuts it.
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops the columns as well as the rows, so the schema of the previous kind's table
        ' does not carry over into this Fill.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        mingcijieshizhs = databiaoge.Rows.Count
        shitizhongshuLabel.Text = "试题总数:" & mingcijieshizhs & "题"
        ' Question rows run from 0 up to the total - 1. With an empty table the upper bound and
        ' the progress bar maximum are both 0.
        zhuixiaoshuzhi = 0
        zhuidashuzhi = mingcijieshizhs
        jindutiaoProgressBar1.Minimum = 0
        jindutiaoProgressBar1.Maximum = mingcijieshizhs
        datas.Close()

    End Sub

    ''' <summary>
    ''' Works the same way as mingcijieshiButton_Click but for the other text-answer table, with its
    ''' own label name and heading.
    ''' </summary>
    Private Sub wendaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wendaButton.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能换题", , "提示")
            Exit Sub
        End If
        shitiliexingLabel.Text = "试题类型:问答试题"
        shitiliexing = "问答试题"
        GroupBox2.Controls.Remove(CheckBox1)
        GroupBox2.Controls.Remove(CheckBox2)
        GroupBox2.Controls.Remove(CheckBox3)
        GroupBox2.Controls.Remove(CheckBox4)
        GroupBox2.Controls.Remove(zhengqueRadioButton)
        GroupBox2.Controls.Remove(cuowuRadioButton)
        GroupBox2.Controls.Remove(RadioButton1)
        GroupBox2.Controls.Remove(RadioButton2)
        GroupBox2.Controls.Remove(RadioButton3)
        GroupBox2.Controls.Remove(RadioButton4)
        GroupBox3.Controls.Remove(cuotiliebiaoComboBox)
        GroupBox2.Controls.Remove(shitidaanxianshiLabel)
        GroupBox2.Controls.Remove(tijiaoButton)
        GroupBox2.Controls.Remove(panduancuotizhengqueRadioButton)
        GroupBox2.Controls.Remove(panduancuoticuowuRadioButton)
        GroupBox2.Controls.Remove(danxuanRadioButton1)
        GroupBox2.Controls.Remove(danxuanRadioButton2)
        GroupBox2.Controls.Remove(danxuanRadioButton3)
        GroupBox2.Controls.Remove(danxuanRadioButton4)
        GroupBox2.Controls.Remove(duoxuanCheckBox1)
        GroupBox2.Controls.Remove(duoxuanCheckBox2)
        GroupBox2.Controls.Remove(duoxuanCheckBox3)
        GroupBox2.Controls.Remove(duoxuanCheckBox4)
        GroupBox2.Controls.Remove(duoxuancuotitijiaoButton)
        GroupBox2.Controls.Add(shitidaanxianshiLabel)
        shitidaanxianshiLabel.Location = New Point(25, 270)
        shitidaanxianshiLabel.Name = "wendastdaxs"
        shitidaanxianshiLabel.Size = New Size(1035, 126)
        shitidaanxianshiLabel.TabIndex = 1
        shitidaanxianshiLabel.BorderStyle = BorderStyle.None
        shitidaanxianshiLabel.Text = "问答试题参考答案显示:"
        shitidaanxianshiLabel.BringToFront()


        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset clears the schema left by the previous kind before this table's columns are filled
        ' in.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        wendashitizhs = databiaoge.Rows.Count
        shitizhongshuLabel.Text = "试题总数:" & wendashitizhs & "题"
        zhuixiaoshuzhi = 0
        ' The upper bound and the progress maximum both equal the row count, so an empty table
        ' leaves both at 0.
        zhuidashuzhi = wendashitizhs
        jindutiaoProgressBar1.Minimum = 0
        jindutiaoProgressBar1.Maximum = wendashitizhs
        datas.Close()

    End Sub

    ''' <summary>
    ''' Opens another management window, blocked during an exam like the other menu items.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click

        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If

        mingcijieshiguanlitiku.Show()
    End Sub

    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If

        wendashitiguanlitiku.Show()
    End Sub

    ''' <summary>
    ''' Opens the wrong-answer data window, again only outside an exam.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If Not kaishikaoshiButton.Enabled Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If
        cuotimoshishujuguanli.Show()

    End Sub

    ''' <summary>
    ''' Handles choosing the "wrong" option of a true/false question. The counting, logging and
    ''' advancing follow the single-choice handler, with a shorter record.
    ''' </summary>
    Private Sub cuowuRadioButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cuowuRadioButton.Click

        If kaishikaoshiButton.Enabled Then
            MsgBox("请先开始考试", , "提示")
            Exit Sub
        End If
        ' The true/false wrong-answer table is counted so the new record's id is the row count
        ' plus one.
        datacmd.CommandText = "select * from panduanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count


        ' Everything below runs only when the button ends up checked after the click.
        If cuowuRadioButton.Checked Then
            ' The button's text is compared with column 3, so that column must hold the same text
            ' as the button.
            If cuowuRadioButton.Text <> panduanshitidaan Then
                shiticuowushuliang = shiticuowushuliang + 1
                huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang
                wanchengshitishuliang = wanchengshitishuliang + 1
                wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                jindutiaoProgressBar1.Value = dsth

                cuotibianhao = cuotijiluzhs + 1
                ' True/false rows have the question text in column 2 and the answer in column 3,
                ' so this record has no option columns.
                cuotitihao = databiaoge.Rows(a1).Item(1)
                cuotishitineirong = databiaoge.Rows(a1).Item(2)
                cuotidatijieguo = cuowuRadioButton.Text
                cuotizhengquedaan = databiaoge.Rows(a1).Item(3)
                cuotijilushijian = "" + Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + _
           Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + _
           "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"
                datas.Open()
                Try
                    ' Six placeholders, bound in order by the six AddWithValue calls below.
                    datacmd.CommandText = "insert into panduanticuotijilu(编号,题号,试题内容,答题结果,正确答案,记录时间) values(?,?,?,?,?,?)"
                    datacmd.Parameters.Clear()
                    datacmd.Parameters.AddWithValue("?", CStr(cuotibianhao))
                    datacmd.Parameters.AddWithValue("?", CStr(cuotitihao))
                    datacmd.Parameters.AddWithValue("?", cuotishitineirong)
                    datacmd.Parameters.AddWithValue("?", cuotidatijieguo)
                    datacmd.Parameters.AddWithValue("?", cuotizhengquedaan)
                    datacmd.Parameters.AddWithValue("?", cuotijilushijian)
                    datacmd.Connection = datas
                    datacmd.ExecuteNonQuery()
                    datacmd.Parameters.Clear()
                Finally
                    datas.Close()
                End Try
                ' The index advances only after the insert's Finally block has closed the
                ' connection.
                a1 = a1 + 1

                ' At the end of the set this branch also disables both choice buttons, so no
                ' further answers can be given. The correct-answer branch below only unchecks
                ' them.
                If a1 > panduanshitizhs - 1 Then
                    MsgBox("判断题没有试题内容了", , "提示")
                    cuowuRadioButton.Checked = False
                    cuowuRadioButton.Enabled = False
                    zhengqueRadioButton.Enabled = False
                    zhengqueRadioButton.Checked = False
                    huidazhengqueLabel.Text = "回答正确:"
                    huidacuowuLabel.Text = "回答错误:"
                    shitineirongLabel.Text = ""
                    xianzaishijianLabel.Text = "现在时间:"
                    shitibianhaoLabel.Text = "试题编号:"
                    kaoshijishiLabel.Text = "考试计时:"
                    kaoshizhuangtaiLabel.Text = "考试状态:"
                    Exit Sub
                End If
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                panduanshitineirong = databiaoge.Rows(a1).Item(2)
                panduanshitidaan = databiaoge.Rows(a1).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth


                shitineirongLabel.Text = panduanshitineirong
                ' Unchecking means the new question starts with no choice shown as selected.
                cuowuRadioButton.Checked = False

            ElseIf cuowuRadioButton.Text = panduanshitidaan Then
                shitizhengqueshuliang = shitizhengqueshuliang + 1
                huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang
                wanchengshitishuliang = wanchengshitishuliang + 1
                wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                jindutiaoProgressBar1.Value = dsth
                a1 = a1 + 1
                ' Same end-of-set check as the wrong-answer branch, with a1 compared against the
                ' last row index panduanshitizhs - 1.
                If a1 > panduanshitizhs - 1 Then
                    MsgBox("判断题没有试题内容了", , "提示")
                    cuowuRadioButton.Checked = False
                    zhengqueRadioButton.Checked = False
                    huidazhengqueLabel.Text = "回答正确:"
                    huidacuowuLabel.Text = "回答错误:"
                    shitineirongLabel.Text = ""
                    xianzaishijianLabel.Text = "现在时间:"
                    shitibianhaoLabel.Text = "试题编号:"
                    kaoshijishiLabel.Text = "考试计时:"
                    kaoshizhuangtaiLabel.Text = "考试状态:"
                    Exit Sub
                End If
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                panduanshitineirong = databiaoge.Rows(a1).Item(2)
                panduanshitidaan = databiaoge.Rows(a1).Item(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth


                shitineirongLabel.Text = panduanshitineirong
                cuowuRadioButton.Checked = False

            End If

        End If
    End Sub

End Class
