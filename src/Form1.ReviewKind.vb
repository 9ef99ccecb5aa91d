' Runs the review and exam flow for wrong answers on the exam form, using the form's shared
' connection datas, command datacmd, adapter dataada and the tables databiaoge and
' cuotiguanlishujujilu. While a true/false exam is running, clicking the "correct" radio button
' scores the answer against row a1 of databiaoge. A wrong answer is written to panduanticuotijilu,
' and then a1 moves on to the next row. The review-kind combo box loads the chosen wrong-answer
' table and swaps in that kind's answer controls on GroupBox2. The four CheckBox handlers track
' how many multiple-choice boxes are ticked. kaishikaoshiButton.Enabled works as the exam flag:
' True means no exam is running, and both the radio handler and the menu handler test it.
Partial Public Class Form1
    ''' <summary>
    ''' Scores one true/false answer when the user picks the "correct" option. The answer is
    ''' compared with panduanshitidaan, which the previous step loaded from databiaoge row a1.
    ''' </summary>
    Private Sub zhengqueRadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles zhengqueRadioButton.Click
        ' An enabled start button means no exam has started, so there is no current question to
        ' score yet.
        If kaishikaoshiButton.Enabled = True Then


            MsgBox("请先开始考试", , "提示")
            Exit Sub


        End If
        ' The error table is reloaded on every click only to count its rows. Fill opens and closes
        ' the closed connection itself, so no explicit Open is needed here.
        datacmd.CommandText = "select * from panduanticuotijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)
        ' This count feeds the new record number in the wrong-answer branch. For example, 3
        ' existing rows give cuotibianhao = 4.
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
        ' Click can be raised without Checked being True, and in that case nothing is scored.
        If zhengqueRadioButton.Checked = True Then
            ' The answer check is a plain string equality between the radio text "正确" and column 3
            ' of the current row.
            If zhengqueRadioButton.Text = panduanshitidaan Then
                shitizhengqueshuliang = shitizhengqueshuliang + 1
                huidazhengqueLabel.Text = "回答正确:" & shitizhengqueshuliang

                wanchengshitishuliang = wanchengshitishuliang + 1
                wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                ' The progress bar takes the question number of the question just answered, read
                ' before a1 advances. The value must lie within the bar's Minimum..Maximum range.
                jindutiaoProgressBar1.Value = dsth


                ' a1 is the zero-based row index into databiaoge, shared with the multiple-choice
                ' handlers.
                a1 = a1 + 1
                ' Example: with panduanshitizhs = 5, answering row 4 makes a1 = 5, and 5 > 4 ends
                ' the exam. The same test stops the row reads below from indexing past the last
                ' row.
                If a1 > panduanshitizhs - 1 Then
                    MsgBox("判断题没有试题内容了", , "提示")

                    ' Disabling both radio buttons and clearing the labels leaves the form with no
                    ' current question. The start button's state is left unchanged.
                    cuowuRadioButton.Enabled = False
                    zhengqueRadioButton.Enabled = False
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

                ' Columns are read by position. Column 0 goes to dstbh, column 1 is the displayed
                ' question number (later the progress value), column 2 is the question text, and
                ' column 3 is the answer string compared with the radio text.
                dstbh = databiaoge.Rows(a1)(0)   '这个三个的查询顺序别改，不然或会搞乱的。
                dsth = databiaoge.Rows(a1)(1)
                panduanshitineirong = databiaoge.Rows(a1)(2)
                panduanshitidaan = databiaoge.Rows(a1)(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = panduanshitineirong
                zhengqueRadioButton.Checked = False

            ElseIf zhengqueRadioButton.Text <> panduanshitidaan Then
                ' The wrong branch counts the miss and the completed question the same way the
                ' right branch counts its hit.
                shiticuowushuliang = shiticuowushuliang + 1
                huidacuowuLabel.Text = "回答错误:" & shiticuowushuliang

                wanchengshitishuliang = wanchengshitishuliang + 1
                wanchengshitiLabel.Text = "完成试题:" & wanchengshitishuliang
                jindutiaoProgressBar1.Value = dsth
                ' The new record number is the row count plus one. It is stored as text by the
                ' CStr calls below.
                cuotibianhao = cuotijiluzhs + 1
                ' These values are read while a1 still points at the question just answered, so
                ' the record describes that question and not the next one.
                cuotitihao = databiaoge.Rows(a1)(1)
                cuotishitineirong = databiaoge.Rows(a1)(2)
                cuotidatijieguo = zhengqueRadioButton.Text
                cuotizhengquedaan = databiaoge.Rows(a1)(3)
                ' Builds a timestamp such as 2024年3月5日9时7分2秒, with no zero padding. Now is read
                ' separately for each part.
                cuotijilushijian = System.DateTime.Now.Date.Year.ToString() & "年" & System.DateTime.Now.Date.Month.ToString() & "月" & System.DateTime.Now.Date.Day.ToString() & "日" & System.DateTime.Now.Hour.ToString() & "时" & System.DateTime.Now.Minute.ToString() & "分" & System.DateTime.Now.Second.ToString() & "秒"
                ' The connection is opened before the Try, so the Finally block closes it only
                ' once Open has succeeded.
                datas.Open()
                Try
                    ' The "?" placeholders are bound by position, so the six AddWithValue calls
                    ' must stay in the same order as the column list.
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


                ' The advance and end-of-list handling repeats the right-answer branch, so the two
                ' copies must be changed together.
                a1 = a1 + 1
                If a1 > panduanshitizhs - 1 Then
                    MsgBox("判断题没有试题内容了", , "提示")
                    cuowuRadioButton.Enabled = False
                    zhengqueRadioButton.Enabled = False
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

                ' This loads the next question after the wrong answer has been recorded, using the
                ' same positional columns 0–3.
                dstbh = databiaoge.Rows(a1)(0)   '这个三个的查询顺序别改，不然或会搞乱的。
                dsth = databiaoge.Rows(a1)(1)
                panduanshitineirong = databiaoge.Rows(a1)(2)
                panduanshitidaan = databiaoge.Rows(a1)(3)
                shitibianhaoLabel.Text = "试题编号:" & dsth
                shitineirongLabel.Text = panduanshitineirong
                zhengqueRadioButton.Checked = False
            End If

        End If
    End Sub
    ''' <summary>
    ''' Switches the review screen between the true/false, single-choice and multiple-choice
    ''' wrong-answer tables. The switch is driven by the combo box's display text.
    ''' </summary>
    Private Sub cuotiliebiaoComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cuotiliebiaoComboBox.SelectedIndexChanged
        cuotiliexingLabel.Text = "错题类型:" & cuotiliebiaoComboBox.Text
        ' shitiliexing keeps the chosen kind as form state. Its value must exactly match one of
        ' the three literal strings tested below, or no branch runs.
        shitiliexing = cuotiliebiaoComboBox.Text

        If shitiliexing = "判断错题" Then
            ' Opening the connection explicitly means Fill leaves it open, so the Close after the
            ' count is required.
            datas.Open()
            ' Only the true/false table is sorted by 编号. The other two kinds load in whatever
            ' order the database returns.
            datacmd.CommandText = "select * from panduanticuotijilu order by 编号 ASC"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
            shitizhongshuLabel.Text = "试题总数:"
            shitizhongshuLabel.Text = "试题总数:" & cuotijiluzhs & "题"
            datas.Close()

            ' The review rows run from 0 to the record count - 1; with no records the upper bound is
            ' 0.
            zhuixiaoshuzhi = 0
            ' zhuidashuzhi and the progress bar maximum both equal the record count. For example,
            ' 7 records give a range of 0 to 7.
            zhuidashuzhi = cuotijiluzhs
            jindutiaoProgressBar1.Minimum = 0
            jindutiaoProgressBar1.Maximum = cuotijiluzhs
            ' Before the true/false controls are added, the exam and other review controls are
            ' taken off GroupBox2 so that only one answer set shows.
            GroupBox2.Controls.Remove(RadioButton1)
            GroupBox2.Controls.Remove(RadioButton2)
            GroupBox2.Controls.Remove(RadioButton3)
            GroupBox2.Controls.Remove(RadioButton4)
            GroupBox2.Controls.Remove(CheckBox1)
            GroupBox2.Controls.Remove(CheckBox2)
            GroupBox2.Controls.Remove(CheckBox3)
            GroupBox2.Controls.Remove(CheckBox4)
            GroupBox2.Controls.Remove(shitidaanxianshiLabel)
            GroupBox2.Controls.Remove(tijiaoButton)

            GroupBox2.Controls.Remove(danxuanRadioButton1)
            GroupBox2.Controls.Remove(danxuanRadioButton2)
            GroupBox2.Controls.Remove(danxuanRadioButton3)
            GroupBox2.Controls.Remove(danxuanRadioButton4)

            GroupBox2.Controls.Remove(duoxuanCheckBox1)
            GroupBox2.Controls.Remove(duoxuanCheckBox2)
            GroupBox2.Controls.Remove(duoxuanCheckBox3)
            GroupBox2.Controls.Remove(duoxuanCheckBox4)
            GroupBox2.Controls.Remove(duoxuancuotitijiaoButton)

            ' Controls are added first and then positioned, 30 pixels apart from y = 270, with the
            ' answer label below them at y = 330.
            GroupBox2.Controls.Add(panduancuotizhengqueRadioButton)
            panduancuotizhengqueRadioButton.Location = New System.Drawing.Point(25, 270)
            ' Name is set at runtime to a short identifier, which differs from the field name.
            panduancuotizhengqueRadioButton.Name = "pdctzq"
            panduancuotizhengqueRadioButton.Size = New System.Drawing.Size(100, 20)
            panduancuotizhengqueRadioButton.TabIndex = 1
            panduancuotizhengqueRadioButton.Text = "正确"
            panduancuotizhengqueRadioButton.UseVisualStyleBackColor = True
            panduancuotizhengqueRadioButton.BringToFront()

            GroupBox2.Controls.Add(panduancuoticuowuRadioButton)
            panduancuoticuowuRadioButton.Location = New System.Drawing.Point(25, 300)
            panduancuoticuowuRadioButton.Name = "pdctcw"
            panduancuoticuowuRadioButton.Size = New System.Drawing.Size(100, 20)
            panduancuoticuowuRadioButton.TabIndex = 2
            panduancuoticuowuRadioButton.Text = "错误"
            panduancuoticuowuRadioButton.UseVisualStyleBackColor = True
            panduancuoticuowuRadioButton.BringToFront()
            ' shitidaanxianshiLabel is shared by all three review kinds. Each branch removes it
            ' and re-adds it at that kind's own position.
            GroupBox2.Controls.Add(shitidaanxianshiLabel)
            shitidaanxianshiLabel.Location = New System.Drawing.Point(25, 330)
            shitidaanxianshiLabel.Size = New System.Drawing.Size(1035, 20)
            shitidaanxianshiLabel.Text = "试题答案:"
        End If


        If shitiliexing = "单选错题" Then
            datas.Open()
            ' The single-choice branch follows the same load, count and range steps as the
            ' true/false branch, but reads danxuanticuotijilu.
            datacmd.CommandText = "select * from danxuanticuotijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
            shitizhongshuLabel.Text = "试题总数:"
            shitizhongshuLabel.Text = "试题总数:" & cuotijiluzhs & "题"
            datas.Close()

            zhuixiaoshuzhi = 0
            zhuidashuzhi = cuotijiluzhs
            jindutiaoProgressBar1.Minimum = 0
            jindutiaoProgressBar1.Maximum = cuotijiluzhs

            ' This branch also removes both true/false exam radio buttons and the true/false
            ' review buttons before adding the four single-choice buttons.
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
            GroupBox2.Controls.Remove(shitidaanxianshiLabel)
            GroupBox2.Controls.Remove(tijiaoButton)

            GroupBox2.Controls.Remove(panduancuotizhengqueRadioButton)
            GroupBox2.Controls.Remove(panduancuoticuowuRadioButton)

            GroupBox2.Controls.Remove(duoxuanCheckBox1)
            GroupBox2.Controls.Remove(duoxuanCheckBox2)
            GroupBox2.Controls.Remove(duoxuanCheckBox3)
            GroupBox2.Controls.Remove(duoxuanCheckBox4)
            GroupBox2.Controls.Remove(duoxuancuotitijiaoButton)


            ' The four options sit at y = 270, 300, 330 and 360, which puts the answer label at y
            ' = 390.
            GroupBox2.Controls.Add(danxuanRadioButton1)
            danxuanRadioButton1.Location = New System.Drawing.Point(25, 270)
            danxuanRadioButton1.Name = "dxanniu1"
            danxuanRadioButton1.Size = New System.Drawing.Size(100, 20)
            danxuanRadioButton1.TabIndex = 1
            danxuanRadioButton1.Text = "错题单选一"
            danxuanRadioButton1.UseVisualStyleBackColor = True
            danxuanRadioButton1.BringToFront()

            GroupBox2.Controls.Add(danxuanRadioButton2)
            danxuanRadioButton2.Location = New System.Drawing.Point(25, 300)
            danxuanRadioButton2.Name = "dxanniu2"
            danxuanRadioButton2.Size = New System.Drawing.Size(100, 20)
            danxuanRadioButton2.TabIndex = 2
            danxuanRadioButton2.Text = "错题单选二"
            danxuanRadioButton2.UseVisualStyleBackColor = True
            danxuanRadioButton2.BringToFront()


            GroupBox2.Controls.Add(danxuanRadioButton3)
            danxuanRadioButton3.Location = New System.Drawing.Point(25, 330)
            danxuanRadioButton3.Name = "dxanniu3"
            danxuanRadioButton3.Size = New System.Drawing.Size(100, 20)
            danxuanRadioButton3.TabIndex = 3
            danxuanRadioButton3.Text = "错题单选三"
            danxuanRadioButton3.UseVisualStyleBackColor = True
            danxuanRadioButton3.BringToFront()


            GroupBox2.Controls.Add(danxuanRadioButton4)
            danxuanRadioButton4.Location = New System.Drawing.Point(25, 360)
            danxuanRadioButton4.Name = "dxanniu4"
            danxuanRadioButton4.Size = New System.Drawing.Size(100, 20)
            danxuanRadioButton4.TabIndex = 4
            danxuanRadioButton4.Text = "错题单选四"
            danxuanRadioButton4.UseVisualStyleBackColor = True
            danxuanRadioButton4.BringToFront()
            GroupBox2.Controls.Add(shitidaanxianshiLabel)
            shitidaanxianshiLabel.Location = New System.Drawing.Point(25, 390)
            shitidaanxianshiLabel.Size = New System.Drawing.Size(1035, 20)
            shitidaanxianshiLabel.Text = "试题答案:"

        End If
        ' The multiple-choice branch reads duoxiangxuanzhenticuotijilu and builds check boxes
        ' instead of radio buttons.
        If shitiliexing = "多选错题" Then
            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzhenticuotijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)
            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count
            shitizhongshuLabel.Text = "试题总数:"
            shitizhongshuLabel.Text = "试题总数:" & cuotijiluzhs & "题"
            datas.Close()

            zhuixiaoshuzhi = 0
            zhuidashuzhi = cuotijiluzhs
            jindutiaoProgressBar1.Minimum = 0
            jindutiaoProgressBar1.Maximum = cuotijiluzhs
            ' The single-choice review buttons are removed here. The multiple-choice check boxes
            ' and submit button are re-added below, which sets their layout again.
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
            GroupBox2.Controls.Remove(shitidaanxianshiLabel)
            GroupBox2.Controls.Remove(tijiaoButton)

            GroupBox2.Controls.Remove(panduancuotizhengqueRadioButton)
            GroupBox2.Controls.Remove(panduancuoticuowuRadioButton)

            GroupBox2.Controls.Remove(danxuanRadioButton1)
            GroupBox2.Controls.Remove(danxuanRadioButton2)
            GroupBox2.Controls.Remove(danxuanRadioButton3)
            GroupBox2.Controls.Remove(danxuanRadioButton4)


            GroupBox2.Controls.Add(duoxuanCheckBox1)
            duoxuanCheckBox1.Location = New System.Drawing.Point(25, 270)
            duoxuanCheckBox1.Name = "duoxuanCheckBox1"
            ' Multiple-choice boxes are 1035 pixels wide, matching the answer label width in the
            ' other kinds, so longer option text fits.
            duoxuanCheckBox1.Size = New System.Drawing.Size(1035, 20)
            duoxuanCheckBox1.TabIndex = 1
            duoxuanCheckBox1.Text = "错题多选一"
            duoxuanCheckBox1.UseVisualStyleBackColor = True
            duoxuanCheckBox1.BringToFront()

            GroupBox2.Controls.Add(duoxuanCheckBox2)
            duoxuanCheckBox2.Location = New System.Drawing.Point(25, 300)
            duoxuanCheckBox2.Name = "duoxuanCheckBox2"
            duoxuanCheckBox2.Size = New System.Drawing.Size(1035, 20)
            duoxuanCheckBox2.TabIndex = 2
            duoxuanCheckBox2.Text = "错题多选二"
            duoxuanCheckBox2.UseVisualStyleBackColor = True
            duoxuanCheckBox2.BringToFront()

            GroupBox2.Controls.Add(duoxuanCheckBox3)
            duoxuanCheckBox3.Location = New System.Drawing.Point(25, 330)
            duoxuanCheckBox3.Name = "duoxuanCheckBox3"
            duoxuanCheckBox3.Size = New System.Drawing.Size(1035, 20)
            duoxuanCheckBox3.TabIndex = 3
            duoxuanCheckBox3.Text = "错题多选三"
            duoxuanCheckBox3.UseVisualStyleBackColor = True
            duoxuanCheckBox3.BringToFront()

            GroupBox2.Controls.Add(duoxuanCheckBox4)
            duoxuanCheckBox4.Location = New System.Drawing.Point(25, 360)
            duoxuanCheckBox4.Name = "duoxuanCheckBox4"
            duoxuanCheckBox4.Size = New System.Drawing.Size(1035, 20)
            duoxuanCheckBox4.TabIndex = 4
            duoxuanCheckBox4.Text = "错题多选四"
            duoxuanCheckBox4.UseVisualStyleBackColor = True
            duoxuanCheckBox4.BringToFront()

            ' Only the multiple-choice mode gets this submit button; the other review kinds remove it.
            GroupBox2.Controls.Add(duoxuancuotitijiaoButton)
            duoxuancuotitijiaoButton.Location = New System.Drawing.Point(25, 390)
            duoxuancuotitijiaoButton.Name = "duoxuancuotitijiaoButton"
            duoxuancuotitijiaoButton.Text = "提交"
            duoxuancuotitijiaoButton.BringToFront()
            ' The answer label sits beside the submit button, above the exam buttons.
            GroupBox2.Controls.Add(shitidaanxianshiLabel)
            shitidaanxianshiLabel.Location = New System.Drawing.Point(110, 393)
            shitidaanxianshiLabel.Size = New System.Drawing.Size(950, 20)
            shitidaanxianshiLabel.Text = "试题答案:"
        End If

    End Sub

    '多选-开始
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        ' By the time Click is raised, Checked already holds the new state. Ticking adds one to
        ' the running count, and unticking takes one away.
        If CheckBox1.Checked = True Then
            duoxuananniuxzsl = duoxuananniuxzsl + 1
            ' shitixuanxiang1 gets the length of the box's text, as a string, not the text itself.
            shitixuanxiang1 = CheckBox1.Text.Length.ToString
            ' shitidaan1 gets the character count of column 7 of row a1. For example, a value of
            ' "ABD" gives 3.
            shitidaan1 = Len(databiaoge.Rows(a1).Item(7).ToString)
        End If
        ' Each untick undoes exactly one earlier tick, so duoxuananniuxzsl stays equal to the
        ' number of ticked boxes only if every change goes through these handlers.
        If CheckBox1.Checked = False Then
            duoxuananniuxzsl = duoxuananniuxzsl - 1
        End If
    End Sub

    ''' <summary>
    ''' Same counting as CheckBox1. Only the last box ticked sets shitixuanxiang1, because each
    ''' handler overwrites it.
    ''' </summary>
    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = True Then
            duoxuananniuxzsl = duoxuananniuxzsl + 1
            shitixuanxiang1 = CheckBox2.Text.Length.ToString
            shitidaan1 = Len(databiaoge.Rows(a1).Item(7).ToString)

        End If


        If CheckBox2.Checked = False Then

            duoxuananniuxzsl = duoxuananniuxzsl - 1

        End If
    End Sub

    ''' <summary>
    ''' Same counting and length capture as CheckBox1, applied to the third option.
    ''' </summary>
    Private Sub CheckBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = True Then
            duoxuananniuxzsl = duoxuananniuxzsl + 1
            shitixuanxiang1 = CheckBox3.Text.Length.ToString
            shitidaan1 = Len(databiaoge.Rows(a1).Item(7).ToString)

        End If
        If CheckBox3.Checked = False Then
            duoxuananniuxzsl = duoxuananniuxzsl - 1
        End If
    End Sub

    ''' <summary>
    ''' Same counting and length capture as CheckBox1, applied to the fourth option.
    ''' </summary>
    Private Sub CheckBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        If CheckBox4.Checked = True Then
            duoxuananniuxzsl = duoxuananniuxzsl + 1
            shitixuanxiang1 = CheckBox4.Text.Length.ToString
            shitidaan1 = Len(databiaoge.Rows(a1).Item(7).ToString)
        End If
        If CheckBox4.Checked = False Then
            duoxuananniuxzsl = duoxuananniuxzsl - 1
        End If
    End Sub
    '多选-结束
    Private Sub MenuItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        ' Here a disabled start button means an exam is running, so the menu is blocked until the
        ' exam ends.
        If kaishikaoshiButton.Enabled = False Then
            MsgBox("正在考试中，不能使用其他功能", , "提示")
            Exit Sub
        End If
        ' Show opens duoxuanshitiguanlitiku without blocking, so this form stays usable while it
        ' is open.
        duoxuanshitiguanlitiku.Show()
    End Sub

End Class
