' Moves the exam screen to the next question without answering the current one, for whichever
' question type (shitiliexing) and order (chutimoshizhuangtai) is active. In the "顺序模式" branches
' the shared row index a1 steps forward by one. In the "随机模式" branches a row is drawn between
' zhuixiaoshuzhi and zhuidashuzhi - 1, and suijishitibianhao counts how many were shown. The
' chosen row's columns are copied from databiaoge, or from cuotiguanlishujujilu for the 错题 types,
' into form-level fields and onto the labels, option controls and progress bar. Each branch checks
' its bound first; when the set is used up it shows a message and returns before the skip count
' tiaoguoshitishuliang grows, and several branches also start both timers and store the current
' time as text in Module1.kaishishijian.
Partial Public Class Form1
    ''' <summary>
    ''' At most one branch runs per click. The two mode blocks and the 错题 blocks are separate If
    ''' statements, but shitiliexing and chutimoshizhuangtai each hold one value and no branch
    ''' changes them. If nothing matches, only the check-box reset at the end runs.
    ''' </summary>
    Private Sub tiaoguobentiButton_Click(sender As System.Object, e As System.EventArgs) Handles tiaoguobentiButton.Click

        ' Sequential branches in this block share one pattern: raise a1, stop if a1 is past the
        ' last row counted for that type, then load row a1 of databiaoge.
        If chutimoshizhuangtai = "顺序模式" Then
            If shitiliexing = "判断试题" Then
                '如果试题类型是判断试题

                a1 = a1 + 1
                ' a1 has already been raised when this check runs, so a refused click still leaves
                ' a1 one higher, and each further click raises it again and shows the same
                ' message. Rows are 0-based: with panduanshitizhs = 10 the valid rows are 0 to 9,
                ' and a1 reaching 10 stops here.
                If a1 > (panduanshitizhs - 1) Then
                    MsgBox("判断题没有试题内容了", , "提示")
                    ' Returning here also skips the skip counter and the check-box reset at the
                    ' end of the method.
                    Exit Sub
                End If

                ' The count only grows after the bound check passes, so a click that finds the set
                ' used up never adds to the shown total.
                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                ' The row layout for this type is column 0 into dstbh, column 1 into dsth, column
                ' 2 the question text and column 3 the answer. Each value is taken straight from
                ' the row by position.
                dstbh = databiaoge.Rows(a1).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = databiaoge.Rows(a1).Item(1)
                panduanshitineirong = databiaoge.Rows(a1).Item(2) '判断试题内容
                shitineirongLabel.Text = panduanshitineirong '显示判断试题内容
                panduanshitidaan = databiaoge.Rows(a1).Item(3) '判断试题答案
                ' xianshidaanButton is enabled again for the newly loaded question.
                xianshidaanButton.Enabled = True

                ' ProgressBar.Value accepts only values between the bar's Minimum and Maximum and
                ' throws otherwise, so every row's column 0 must lie in that range. This branch
                ' drives the bar with dstbh, while the other sequential branches of this block use
                ' dsth.
                jindutiaoProgressBar1.Value = dstbh '进度条显示


                ' Setting the label back to its bare heading drops any text left from the previous
                ' question.
                shitidaanxianshiLabel.Text = "试题答案:"
            End If

            If shitiliexing = "单选试题" Then
                '如果试题类型是单选试题
                a1 = a1 + 1
                ' The bound here is danxuanshitizhs; as in the branch above, a1 is already raised
                ' when this check fails.
                If a1 > (danxuanshitizhs - 1) Then
                    MsgBox("单选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                ' Counted only after the bound check, as in every branch.
                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                danxuanshitineirong = databiaoge.Rows(a1).Item(2) '单选试题内容
                ' Columns 3 to 6 hold the four options and column 7 the answer, so a row of this
                ' type needs at least eight columns or Item throws.
                dxx1 = databiaoge.Rows(a1).Item(3) '单选选项1
                dxx2 = databiaoge.Rows(a1).Item(4) '单选选项2
                dxx3 = databiaoge.Rows(a1).Item(5) '单选选项3
                dxx4 = databiaoge.Rows(a1).Item(6) '单选选项4

                danxuanshitidaan = databiaoge.Rows(a1).Item(7) '单选试题答案

                ' This label shows dsth (column 1) here, whereas the 判断试题 branch above shows dstbh
                ' (column 0).
                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                '初始化时把试图内容显示,然后再显示试图回答选项,回答选项二条着显示,分为:回答选项1.2.3.4
                shitineirongLabel.Text = danxuanshitineirong '显示单选试题内容
                xianshidaanButton.Enabled = True

                ' Options go onto RadioButton1 to 4; the 错题 branches further down use the separate
                ' danxuanRadioButton controls.
                RadioButton1.Text = (dxx1)
                RadioButton2.Text = (dxx2)
                RadioButton3.Text = (dxx3)
                RadioButton4.Text = (dxx4)

                ' The bar follows dsth here, so column 1 of every row of this type must stay
                ' within the bar's range.
                jindutiaoProgressBar1.Value = dsth '进度条显示


                shitidaanxianshiLabel.Text = "试题答案:"
            End If

            If shitiliexing = "多选试题" Then
                a1 = a1 + 1
                '如果是多选试题
                If a1 > (duoxuanshitizhs - 1) Then
                    MsgBox("多选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                ' The skip count and its label are only updated once the row is known to exist.
                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                ' From this branch on, a sequential skip also enables xianzaishijianTimer1 and
                ' kaoshijishiTimer1 and rewrites the start-time text; the sequential 判断试题 and 单选试题
                ' branches leave the timers and that text as they are.
                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(a1).Item(0) '读取试题编号
                dsth = databiaoge.Rows(a1).Item(1) '读取试题题号
                duoxuanshitineirong = databiaoge.Rows(a1).Item(2) '读取多选试题内容
                ' The same four option columns as 单选试题, shown on CheckBox1 to 4 instead of radio
                ' buttons.
                dxx1 = databiaoge.Rows(a1).Item(3) '读取多选试题选项1
                dxx2 = databiaoge.Rows(a1).Item(4) '读取多选试题选项2
                dxx3 = databiaoge.Rows(a1).Item(5) '读取多选试题选项3
                dxx4 = databiaoge.Rows(a1).Item(6) '读取多选试题选项4

                CheckBox1.Text = dxx1 '读取多选试题选项显示1
                CheckBox2.Text = dxx2 '读取多选试题选项显示2
                CheckBox3.Text = dxx3 '读取多选试题选项显示3
                CheckBox4.Text = dxx4 '读取多选试题选项显示4

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = duoxuanshitineirong '把多选试题内容显示
                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                ' Builds the start-time text from twelve pieces, each number followed by its unit
                ' character. Numbers are not zero-padded, so a minute value of 5 gives 5分 while 45
                ' gives 45分.
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                ' Overwritten on each skip through this branch, so Module1.kaishishijian holds the
                ' time of the latest such skip rather than of the first question.
                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)
                ' As in the 单选试题 branch, the bar follows dsth and needs column 1 inside its range.
                jindutiaoProgressBar1.Value = dsth '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"
            End If

            If shitiliexing = "名词解释" Then
                '如果是名词解释试题
                a1 = a1 + 1


                ' Bound is mingcijieshizhs, checked after a1 has been raised.
                If a1 > (mingcijieshizhs - 1) Then
                    MsgBox("名词解释没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(a1).Item(0) '读取试题编号
                dsth = databiaoge.Rows(a1).Item(1) '读取试题题号
                ' Rows of this type supply only columns 0 to 3, with column 3 holding the
                ' reference answer instead of an option.
                mingcijieshineirong = databiaoge.Rows(a1).Item(2) '读取名词解释内容
                mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3) '读取名词解释参考答案

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = mingcijieshineirong '把名词解释内容显示
                xianshidaanButton.Enabled = True

                ' The same status text, timer start and start-time text as in the 多选试题 branch.
                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)
                jindutiaoProgressBar1.Value = dsth '进度条显示

                ' This heading replaces the plain 试题答案: heading used by the choice and 判断 types.
                shitidaanxianshiLabel.Text = "名词解释参考答案显示:"
            End If

            If shitiliexing = "问答试题" Then
                '如果是问答试题
                a1 = a1 + 1


                ' Bound is wendashitizhs; a refused click again leaves a1 one higher.
                If a1 > (wendashitizhs - 1) Then
                    MsgBox("问答试题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(a1).Item(0) '读取试题编号
                dsth = databiaoge.Rows(a1).Item(1) '读取试题题号
                wendashitineirong = databiaoge.Rows(a1).Item(2) '读取问答试题内容
                ' Column 3 of a 问答试题 row is its reference answer, read like the 名词解释 layout.
                wendashiticankaodaan = databiaoge.Rows(a1).Item(3) '读取问答试题参考答案

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = wendashitineirong '把问答试题内容显示
                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)
                ' The bar follows dsth, so column 1 of these rows must fit the bar's range too.
                jindutiaoProgressBar1.Value = dsth '进度条显示

                shitidaanxianshiLabel.Text = "问答试题参考答案显示:"
            End If

        End If

        ' Random branches guard on suijishitibianhao, a count of random questions shown, rather
        ' than on a row index. Because draws can repeat, some rows may never appear before the
        ' limit is reached.
        If chutimoshizhuangtai = "随机模式" Then

            If shitiliexing = "判断试题" Then
                '如果试题类型是判断试题

                If suijishitibianhao > (zhuidashuzhi - 1) Then
                    ' With zhuidashuzhi = 10 and the counter at 9, a click passes and the counter
                    ' becomes 10; the next click then ends here.
                    MsgBox("判断题没有试题内容了", , "提示")
                    Exit Sub
                End If


                ' The skip is counted before the row is drawn and loaded.
                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang
                '产生一个随机数,为下标变量.随机数是介于1,和最后一行之间的.
                Randomize()
                ' Rnd returns values from 0 up to but not including 1, and Int truncates down. The
                ' row index therefore runs from zhuixiaoshuzhi to zhuidashuzhi - 1. With 0 and 10,
                ' rows 0 through 9 can be drawn and row 10 never is. Each draw is independent, so
                ' the same row can come up more than once.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' a1 is set to the drawn row, so it matches the row now on screen.
                a1 = suijishushuzhi


                ' The drawn value indexes databiaoge directly, so zhuidashuzhi - 1 must be an
                ' existing row of it or Rows throws.
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0) '读取试题编号
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = databiaoge.Rows(suijishushuzhi).Item(1) '读取试题题号
                panduanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2) '读取判断试题内容
                shitineirongLabel.Text = panduanshitineirong '显示判断试题内容
                panduanshitidaan = databiaoge.Rows(suijishushuzhi).Item(3) '读取判断试题答案

                xianshidaanButton.Enabled = True

                ' suijishitibianhao is both the random-mode count and the progress bar value. It
                ' can reach zhuidashuzhi on the last allowed skip, so the bar Maximum must be at least
                ' zhuidashuzhi or the setter throws.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"

            End If

            If shitiliexing = "单选试题" Then
                '如果试题类型是单选试题

                If suijishitibianhao > (zhuidashuzhi - 1) Then
                    ' Same count-based guard as the random 判断试题 branch, against zhuidashuzhi.
                    MsgBox("单选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang
                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                ' Same draw as the random 判断试题 branch, covering zhuixiaoshuzhi through
                ' zhuidashuzhi - 1.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                a1 = suijishushuzhi

                ' Unlike the sequential 单选试题 branch, the random one enables both timers and
                ' records the start time.
                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(suijishushuzhi).Item(0) '读取试题编号
                dsth = databiaoge.Rows(suijishushuzhi).Item(1) '读单选试题题号
                danxuanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2) '读单选试题内容
                dxx1 = databiaoge.Rows(suijishushuzhi).Item(3) '读单选试题选项1
                dxx2 = databiaoge.Rows(suijishushuzhi).Item(4) '读单选试题选项2
                dxx3 = databiaoge.Rows(suijishushuzhi).Item(5) '读单选试题选项3
                dxx4 = databiaoge.Rows(suijishushuzhi).Item(6) '读单选试题选项4

                ' The answer again comes from column 7, matching the sequential layout for this
                ' type.
                danxuanshitidaan = databiaoge.Rows(suijishushuzhi).Item(7) '读单选试题答案

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = danxuanshitineirong '把单选试题内容显示

                RadioButton1.Text = (dxx1)
                RadioButton2.Text = (dxx2)
                RadioButton3.Text = (dxx3)
                RadioButton4.Text = (dxx4)

                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)

                ' The counter rises only after the row is loaded and the start time stored; the
                ' guard above saw its value from before this increment.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"
            End If

            If shitiliexing = "多选试题" Then
                '如果是多选试题

                If suijishitibianhao > (zhuidashuzhi - 1) Then
                    ' The random count is limited by zhuidashuzhi, the same value that bounds the
                    ' draw.
                    MsgBox("多选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang
                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' a1 follows the drawn row here as well.
                a1 = suijishushuzhi

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(suijishushuzhi).Item(0) '读取试题编号
                dsth = databiaoge.Rows(suijishushuzhi).Item(1) '读取试题题号
                duoxuanshitineirong = databiaoge.Rows(suijishushuzhi).Item(2) '读取多选试题内容
                dxx1 = databiaoge.Rows(suijishushuzhi).Item(3) '读取多选试题选项1
                dxx2 = databiaoge.Rows(suijishushuzhi).Item(4) '读取多选试题选项2
                dxx3 = databiaoge.Rows(suijishushuzhi).Item(5) '读取多选试题选项3
                dxx4 = databiaoge.Rows(suijishushuzhi).Item(6) '读取多选试题选项4

                ' The random branch shows the options on the same CheckBox1 to 4 as the sequential
                ' one.
                CheckBox1.Text = dxx1 '读取多选试题选项显示1
                CheckBox2.Text = dxx2 '读取多选试题选项显示2
                CheckBox3.Text = dxx3 '读取多选试题选项显示3
                CheckBox4.Text = dxx4 '读取多选试题选项显示4

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = duoxuanshitineirong '把多选试题内容显示

                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)

                ' The bar shows how many random questions have been shown, not the drawn row's own
                ' number.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"

            End If

            If shitiliexing = "名词解释" Then
                '如果是名词解释试题

                If suijishitibianhao > (zhuidashuzhi - 1) Then
                    ' Same count-based limit as the other random branches.
                    MsgBox("名词解释没有试题内容了", , "提示")
                    Exit Sub
                End If


                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang
                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                ' The drawn row only feeds the Item lookups below; the bound check already ran on
                ' the count.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                ' 名词解释 rows need only columns 0 to 3, fewer than the choice types.
                dstbh = databiaoge.Rows(suijishushuzhi).Item(0) '读取试题编号
                dsth = databiaoge.Rows(suijishushuzhi).Item(1) '读取试题题号
                mingcijieshineirong = databiaoge.Rows(suijishushuzhi).Item(2) '读取名词解释内容
                mingcijieshicankaodaan = databiaoge.Rows(suijishushuzhi).Item(3) '读取名词解释参考答案

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = mingcijieshineirong '把名词解释内容显示
                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)

                ' The counter and the bar move together, so a bar Maximum below zhuidashuzhi makes
                ' the last allowed skip throw.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "名词解释参考答案显示:"
            End If

            If shitiliexing = "问答试题" Then
                '如果是问答试题

                If suijishitibianhao > (zhuidashuzhi - 1) Then
                    ' Shown once suijishitibianhao has reached zhuidashuzhi.
                    MsgBox("问答试题没有试题内容了", , "提示")
                    Exit Sub
                End If


                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang
                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                ' Each call reseeds from the system timer and draws independently, as in the other
                ' random branches.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                dstbh = databiaoge.Rows(suijishushuzhi).Item(0) '读取试题编号
                dsth = databiaoge.Rows(suijishushuzhi).Item(1) '读取试题题号
                wendashitineirong = databiaoge.Rows(suijishushuzhi).Item(2) '读取问答试题内容
                ' Column 3 holds the reference answer, as in the sequential 问答试题 branch.
                wendashiticankaodaan = databiaoge.Rows(suijishushuzhi).Item(3) '读取问答试题参考答案

                shitibianhaoLabel.Text = "试题编号:" & dsth '把试题编号显示

                shitineirongLabel.Text = wendashitineirong '把问答试题内容显示
                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"

                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)

                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "问答试题参考答案显示:"
            End If

        End If

        ' The mistake-set branches sit outside the mode blocks and read from cuotiguanlishujujilu,
        ' bounded by cuotijiluzhs. In both modes a1 advances one row per skip; random mode
        ' additionally draws a row index, which 多选错题 keeps in a1.
        If shitiliexing = "判断错题" Then
            ' Sequential 错题 steps a1 through cuotiguanlishujujilu, bounded by cuotijiluzhs: with
            ' cuotijiluzhs = 4, rows 0 to 3 can be shown and a1 reaching 4 stops the skip.
            If chutimoshizhuangtai = "顺序模式" Then
                a1 = a1 + 1
                If a1 > (cuotijiluzhs - 1) Then
                    MsgBox("错题模式判断题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                ' Only the 错题 branches fill tihaoLabel with dsth; the main-set branches leave it
                ' untouched.
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示
                panduanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2) '判断试题内容
                shitineirongLabel.Text = panduanshitineirong '显示判断试题内容
                ' In this table the 判断 answer is column 4, not column 3 as in databiaoge, and it
                ' goes into pdtdaan rather than panduanshitidaan.
                pdtdaan = cuotiguanlishujujilu.Rows(a1).Item(4) '判断试题答案

                ' The bar follows column 0 of the mistake row, so those values must lie within the
                ' bar's range.
                jindutiaoProgressBar1.Value = dstbh '进度条显示


                shitidaanxianshiLabel.Text = "试题答案:"
            End If
            ' This branch both raises a1 and draws a random row: the guard counts skips through
            ' a1, while the row shown comes from suijishushuzhi.
            If chutimoshizhuangtai = "随机模式" Then
                a1 = a1 + 1
                If a1 > (cuotijiluzhs - 1) Then
                    MsgBox("错题模式判断题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                ' The draw uses zhuixiaoshuzhi and zhuidashuzhi rather than cuotijiluzhs, so those
                ' two must describe rows that exist in cuotiguanlishujujilu or the lookups below
                ' throw.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)

                xianzaishijianTimer1.Enabled = True ' 启用时间计算器

                ' Question text and answer are read from columns 2 and 4 of the drawn row.
                dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1) '读取试题题号
                danxuanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2) '读试题内容
                pdtdaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4) '读试题答案

                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示

                shitineirongLabel.Text = danxuanshitineirong '把试题内容显示
                xianshidaanButton.Enabled = True

                kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
                kaoshijishiTimer1.Enabled = True '启用考试计时
                Dim kaishishijian(11) As String
                kaishishijian(0) = Date.Now.Date.Year.ToString
                kaishishijian(1) = "年"
                kaishishijian(2) = Date.Now.Date.Month.ToString
                kaishishijian(3) = "月"
                kaishishijian(4) = Date.Now.Date.Day.ToString
                kaishishijian(5) = "日"
                kaishishijian(6) = Date.Now.Hour.ToString
                kaishishijian(7) = "时"
                kaishishijian(8) = Date.Now.Minute.ToString
                kaishishijian(9) = "分"
                kaishishijian(10) = Date.Now.Second.ToString
                kaishishijian(11) = "秒"
                Module1.kaishishijian = kaishishijian(0) & kaishishijian(1) & kaishishijian(2) & kaishishijian(3) & kaishishijian(4) & kaishishijian(5) _
                    & kaishishijian(6) & kaishishijian(7) & kaishishijian(8) & kaishishijian(9) & kaishishijian(10) & kaishishijian(11)
                ' The random counter advances alongside a1; the guard above uses a1 while the bar
                ' shows suijishitibianhao.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"

            End If

        End If

        If shitiliexing = "单选错题" Then

            If chutimoshizhuangtai = "顺序模式" Then
                '如果试题类型是单选试题
                a1 = a1 + 1
                ' Bound is cuotijiluzhs, checked after a1 has been raised, as in the 判断错题 branch.
                If a1 > (cuotijiluzhs - 1) Then
                    MsgBox("错题模式单选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示
                danxuanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2) '单选试题内容
                shitineirongLabel.Text = danxuanshitineirong
                ' Mistake-set options go into the cuotimoshidxx fields and onto
                ' danxuanRadioButton1 to 4, apart from the main-set dxx fields and RadioButton
                ' controls.
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3) '单选选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4) '单选选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5) '单选选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6) '单选选项4

                ' The answer sits in column 8 of the mistake table, one column later than the main
                ' 单选 layout, so these rows need at least nine columns.
                dstda = cuotiguanlishujujilu.Rows(a1).Item(8) '单选试题答案

                danxuanRadioButton1.Text = (cuotimoshidxx1)
                danxuanRadioButton2.Text = (cuotimoshidxx2)
                danxuanRadioButton3.Text = (cuotimoshidxx3)
                danxuanRadioButton4.Text = (cuotimoshidxx4)

                jindutiaoProgressBar1.Value = dstbh '进度条显示


                shitidaanxianshiLabel.Text = "试题答案:"
            End If

            ' Like the random 判断错题 branch, this one guards on a1 and cuotijiluzhs yet loads the
            ' randomly drawn row; it does not touch the timers or the start time.
            If chutimoshizhuangtai = "随机模式" Then
                a1 = a1 + 1
                If a1 > (cuotijiluzhs - 1) Then
                    MsgBox("错题模式单选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                ' The draw range again comes from zhuixiaoshuzhi and zhuidashuzhi, which must fit
                ' cuotiguanlishujujilu.
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)

                dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1) '读取单选试题题号
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示
                danxuanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2) '读单选试题内容
                shitineirongLabel.Text = danxuanshitineirong
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3) '读单选试题选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4) '读单选试题选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5) '读单选试题选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6) '读单选试题选项4

                dstda = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8) '读单选试题答案

                danxuanRadioButton1.Text = (cuotimoshidxx1)
                danxuanRadioButton2.Text = (cuotimoshidxx2)
                danxuanRadioButton3.Text = (cuotimoshidxx3)
                danxuanRadioButton4.Text = (cuotimoshidxx4)


                ' The bar shows the random count rather than the row's column 0.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"
            End If


        End If

        If shitiliexing = "多选错题" Then
            If chutimoshizhuangtai = "顺序模式" Then
                '如果是多选试题
                If a1 + 1 > (cuotijiluzhs - 1) Then
                    MsgBox("错题模式多选题没有试题内容了", , "提示")
                    Exit Sub
                End If
                ' a1 is raised only after the check passes, so a refused click leaves a1 on the
                ' last row shown: with cuotijiluzhs = 4 and a1 = 3, the test 3 + 1 > 3 stops the
                ' skip and a1 stays 3.
                a1 = a1 + 1

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示
                duoxuanshitineirong = cuotiguanlishujujilu.Rows(a1).Item(2) '读取多选试题内容
                shitineirongLabel.Text = duoxuanshitineirong
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(a1).Item(3) '读取多选试题选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(a1).Item(4) '读取多选试题选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(a1).Item(5) '读取多选试题选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(a1).Item(6) '读取多选试题选项4

                ' The answer is taken from column 8, the same position as in the 单选错题 layout.
                duoxuanshitidaan = cuotiguanlishujujilu.Rows(a1).Item(8)


                ' Options go onto duoxuanCheckBox1 to 4, the mistake-set counterparts of CheckBox1
                ' to 4.
                duoxuanCheckBox1.Text = cuotimoshidxx1 '读取多选试题选项显示1
                duoxuanCheckBox2.Text = cuotimoshidxx2 '读取多选试题选项显示2
                duoxuanCheckBox3.Text = cuotimoshidxx3 '读取多选试题选项显示3
                duoxuanCheckBox4.Text = cuotimoshidxx4 '读取多选试题选项显示4


                ' The bar follows column 0 of the mistake row, as in the other sequential 错题
                ' branches.
                jindutiaoProgressBar1.Value = dstbh '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"
            End If
            If chutimoshizhuangtai = "随机模式" Then
                '如果是多选试题
                If suijishitibianhao > (cuotijiluzhs - 1) Then
                    ' This guard compares the random count with cuotijiluzhs, while the row index
                    ' is still drawn from zhuixiaoshuzhi to zhuidashuzhi - 1.
                    MsgBox("错题模式多选题没有试题内容了", , "提示")
                    Exit Sub
                End If

                tiaoguoshitishuliang = tiaoguoshitishuliang + 1
                tiaoguoshitiLabel.Text = "跳过试题:" & tiaoguoshitishuliang

                '产生一个随机数,为下标变量.随机数是介于第1行,和最后一行之间的.
                Randomize()
                suijishushuzhi = Int((zhuidashuzhi - zhuixiaoshuzhi) * Rnd() + zhuixiaoshuzhi)
                ' Of the random 错题 branches, only this one copies the drawn row into a1.
                a1 = suijishushuzhi

                dstbh = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(0)
                shitibianhaoLabel.Text = "试题编号:" & dstbh '把试题编号显示
                dsth = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(1) '读取试题题号
                tihaoLabel.Text = "试题题号:" & dsth '把试题题号显示
                duoxuanshitineirong = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(2) '读取多选试题内容
                shitineirongLabel.Text = duoxuanshitineirong '把多选试题内容显示
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(3) '读取多选试题选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(4) '读取多选试题选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(5) '读取多选试题选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(6) '读取多选试题选项4

                duoxuanshitidaan = cuotiguanlishujujilu.Rows(suijishushuzhi).Item(8)

                duoxuanCheckBox1.Text = cuotimoshidxx1 '读取多选试题选项显示1
                duoxuanCheckBox2.Text = cuotimoshidxx2 '读取多选试题选项显示2
                duoxuanCheckBox3.Text = cuotimoshidxx3 '读取多选试题选项显示3
                duoxuanCheckBox4.Text = cuotimoshidxx4 '读取多选试题选项显示4


                ' The counter rises after the row is loaded, so the guard sees one less than the
                ' value shown on the bar.
                suijishitibianhao = suijishitibianhao + 1
                jindutiaoProgressBar1.Value = suijishitibianhao '进度条显示

                shitidaanxianshiLabel.Text = "试题答案:"
            End If

        End If

        ' Every branch that moves on ends here, so the next question starts with no option ticked.
        For Each xuanxiang As CheckBox In New CheckBox() {CheckBox1, CheckBox2, CheckBox3, CheckBox4, duoxuanCheckBox1, duoxuanCheckBox2, duoxuanCheckBox3, duoxuanCheckBox4}
            xuanxiang.Checked = False
        Next
        ' duoxuananniuxzsl is zeroed together with the cleared boxes, so it starts from 0 with the
        ' next question.
        duoxuananniuxzsl = 0
    End Sub

End Class
