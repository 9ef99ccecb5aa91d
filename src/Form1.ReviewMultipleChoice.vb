' Runs a review exam over missed multiple-choice questions held in cuotiguanlishujujilu, where row
' a1 is the current question: columns 0 to 2 hold its record number, number and text, 3 to 6 the
' option captions and 8 to 11 the correct options. The option CheckBox handlers keep a tick count
' in duoxuananniuxzsl. The submit handler compares that count and the matching options with the
' answer count, updates the tallies, advances a1, and then either loads the next row or winds the
' exam down. Menu handlers open web pages or other forms, and a countdown timer opens a page once
' and records the day and hour in guanggaojilu.
Option Strict Off
Partial Public Class Form1
  ''' <summary>
  ''' Grades the current question on each submit. Nothing is graded unless the exam was started,
  ''' meaning the start button is disabled, and a1 still indexes a row.
  ''' </summary>
  Private Sub duoxuancuotitijiaoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuancuotitijiaoButton.Click
    '开始错题考试按钮启用，设置为 True，那么开始错题考试已经点击，否则开始错题考试未点击，不能继续往下执行以下程序
    If kaishikaoshiButton.Enabled = True Then
      MsgBox("请先开始多选错题试题考试", vbOKOnly, "提示")
      Exit Sub
    End If
    ' Reset on every submit so matches from the previous question do not carry over. The ticked
    ' count duoxuananniuxzsl is instead kept by the CheckBox handlers between submits.
    xuanzhongzhengqueshuliang = 0
    '单选初题没有试题内容
    If a1 > cuotijiluzhs - 1 Then
      MsgBox("多选错题没有试题内容了", vbOKOnly, "提示")
      Exit Sub
    End If
    ' Range(8, 4) yields columns 8, 9, 10 and 11, and a column counts as an answer when its text
    ' is non-empty. A row with answers only in columns 8 and 10 gives 2.
    daanshuliang = Enumerable.Range(8, 4).Count(Function(lie) Len(cuotiguanlishujujilu.Rows(a1).Item(lie).ToString) <> 0) '正确答案数量
    Dim xuanzhongyi As Boolean = False
    Dim xuanzhonger As Boolean = False
    Dim xuanzhongsan As Boolean = False
    Dim xuanzhongsi As Boolean = False

    ' Option 1 counts only when it is ticked, its text equals column 8, and at least one answer
    ' column is non-empty. Exit For keeps the comparison to a single pass. The next three loops do
    ' the same for options 2, 3 and 4 with columns 9, 10 and 11.
    For yi = 8 To 11
      If Len(cuotiguanlishujujilu.Rows(a1).Item(yi).ToString) <> 0 And duoxuanCheckBox1.Checked = True Then
        If duoxuanCheckBox1.Text = cuotiguanlishujujilu.Rows(a1).Item(8).ToString Then
          xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
          xuanzhongyi = True
        End If
        Exit For
      End If
    Next yi
    For er = 8 To 11
      If Len(cuotiguanlishujujilu.Rows(a1).Item(er).ToString) <> 0 And duoxuanCheckBox2.Checked = True Then
        If duoxuanCheckBox2.Text = cuotiguanlishujujilu.Rows(a1).Item(9).ToString Then
          xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
          xuanzhonger = True
        End If
        Exit For
      End If
    Next er
    For san = 8 To 11
      If Len(cuotiguanlishujujilu.Rows(a1).Item(san).ToString) <> 0 And duoxuanCheckBox3.Checked = True Then
        If duoxuanCheckBox3.Text = cuotiguanlishujujilu.Rows(a1).Item(10).ToString Then
          xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
          xuanzhongsan = True
        End If
        Exit For
      End If
    Next san
    For si = 8 To 11
      If Len(cuotiguanlishujujilu.Rows(a1).Item(si).ToString) <> 0 And duoxuanCheckBox4.Checked = True Then
        If duoxuanCheckBox4.Text = cuotiguanlishujujilu.Rows(a1).Item(11).ToString Then
          xuanzhongzhengqueshuliang = xuanzhongzhengqueshuliang + 1
          xuanzhongsi = True
        End If
        Exit For
      End If
    Next si
    ' The answer is correct when the number of matching ticked options and the number ticked both
    ' equal the number of non-empty answer columns. For example, 2 answers and options 1 and 3
    ' ticked and matching give 2 = 2. Every path below unticks the boxes, so the ticked count
    ' starts again from 0.
    Dim duile As Boolean = xuanzhongzhengqueshuliang = daanshuliang And duoxuananniuxzsl = daanshuliang
    ' The CheckBox handlers react to Click, which unticking from code does not raise. Without this
    ' reset, the boxes cleared below would leave the counter at its old value for the next
    ' question.
    duoxuananniuxzsl = 0
    If duile Then
      shitizhengque = True
      shitizhengqueshuliang = shitizhengqueshuliang + 1
      huidazhengqueLabel.Text = "回答正确:" + CStr(shitizhengqueshuliang)
      wanchengshitishuliang = wanchengshitishuliang + 1
      wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
      ' a1 moves past the answered row before the bounds check, so the tallies include this
      ' question even when it was the last one.
      a1 = a1 + 1
      '单选初题没有试题内容
      If a1 > cuotijiluzhs - 1 Then
        ' End of the rows: restore placeholder texts, zero the skip count and stop both timers.
        ' Start stays off and the other counts stay for 提交试卷.
        MsgBox("多选错题没有试题内容了", vbOKOnly, "提示")
        xianzaishijianLabel.Text = "现在时间:"
        shitibianhaoLabel.Text = "试题编号:"
        tihaoLabel.Text = "试题题号:"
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
        duoxuanCheckBox1.Text = "错题多选一"
        duoxuanCheckBox2.Text = "错题多选二"
        duoxuanCheckBox3.Text = "错题多选三"
        duoxuanCheckBox4.Text = "错题多选四"
        duoxuanCheckBox1.Checked = False
        duoxuanCheckBox2.Checked = False
        duoxuanCheckBox3.Checked = False
        duoxuanCheckBox4.Checked = False
        xianzaishijianTimer1.Enabled = False
        kaoshijishiTimer1.Enabled = False
        Exit Sub
      End If

      ' Loads row a1 into the shared fields and the form. Column 0 feeds the progress bar, column
      ' 1 the number label and column 2 the question text. Columns 3 to 6 become the option
      ' captions that the matching loops compare with columns 8 to 11.
      xianzaishijianTimer1.Enabled = True
      dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
      dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
      dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
      dxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
      dxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
      dxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
      dxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
      duoxuanCheckBox1.Text = dxx1
      duoxuanCheckBox2.Text = dxx2
      duoxuanCheckBox3.Text = dxx3
      duoxuanCheckBox4.Text = dxx4
      shitibianhaoLabel.Text = "试题编号:" + CStr(dsth)
      shitineirongLabel.Text = dstnr
      kaishikaoshiButton.Enabled = False
      zantingkaoshiButton.Enabled = True
      tiaoguobentiButton.Enabled = True
      tijiaoshijuanButton.Enabled = True
      tuichukaochangButton.Enabled = True
      xianshidaanButton.Enabled = True
      kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
      kaoshijishiTimer1.Enabled = True
      ' Builds the load time from year, month, day, hour, minute and second, each followed by its
      ' Chinese unit. Parts are not zero-padded, so minute 7 appears as 7 rather than 07.
      Dim shijidandianshizhonei(11) As String
      shijidandianshizhonei(0) = System.DateTime.Now.Date.Year.ToString   '4位数整数表示的年份，如 1999
      shijidandianshizhonei(1) = "年"
      shijidandianshizhonei(2) = System.DateTime.Now.Date.Month.ToString  '月份，1 到 12 的整数
      shijidandianshizhonei(3) = "月"
      shijidandianshizhonei(4) = System.DateTime.Now.Date.Day.ToString    '月中的某一天，1 到 31 的整数
      shijidandianshizhonei(5) = "日"
      shijidandianshizhonei(6) = System.DateTime.Now.Hour.ToString        '小时，0 到 23 的整数
      shijidandianshizhonei(7) = "时"
      shijidandianshizhonei(8) = System.DateTime.Now.Minute.ToString      '分钟，0 到 59 的整数
      shijidandianshizhonei(9) = "分"
      shijidandianshizhonei(10) = System.DateTime.Now.Second.ToString     '秒，0 到 59 的整数
      shijidandianshizhonei(11) = "秒"
      kaishishijian = String.Concat(shijidandianshizhonei)    '将字符串数组中的元素连接起来构成一个字符串。
      ' ProgressBar throws ArgumentOutOfRangeException when Value is outside Minimum..Maximum, so
      ' the record number is shown: it runs from 1 to the number of records.
      jindutiaoProgressBar1.Value = dstbh

      duoxuanCheckBox1.Checked = False
      duoxuanCheckBox2.Checked = False
      duoxuanCheckBox3.Checked = False
      duoxuanCheckBox4.Checked = False
    End If
    ' This is a separate If rather than Else, but duile is not changed after it is set, so only
    ' one of the two branches acts on a submit.
    If Not duile Then
      ' A wrong answer is tallied and the exam still moves to the next row; the question is not
      ' offered again in this pass.
      shiticuowushuliang = shiticuowushuliang + 1
      huidacuowuLabel.Text = "回答错误:" + CStr(shiticuowushuliang)
      wanchengshitishuliang = wanchengshitishuliang + 1
      wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
      a1 = a1 + 1
      '单选初题没有试题内容
      If a1 > cuotijiluzhs - 1 Then
        MsgBox("多选错题没有试题内容了", vbOKOnly, "提示")
        xianzaishijianLabel.Text = "现在时间:"
        shitibianhaoLabel.Text = "试题编号:"
        tihaoLabel.Text = "试题题号:"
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
        duoxuanCheckBox1.Text = "错题多选一"
        duoxuanCheckBox2.Text = "错题多选二"
        duoxuanCheckBox3.Text = "错题多选三"
        duoxuanCheckBox4.Text = "错题多选四"
        duoxuanCheckBox1.Checked = False
        duoxuanCheckBox2.Checked = False
        duoxuanCheckBox3.Checked = False
        duoxuanCheckBox4.Checked = False
        xianzaishijianTimer1.Enabled = False
        kaoshijishiTimer1.Enabled = False
        Exit Sub
      End If

      xianzaishijianTimer1.Enabled = True
      dstbh = cuotiguanlishujujilu.Rows(a1).Item(0)
      dsth = cuotiguanlishujujilu.Rows(a1).Item(1)
      dstnr = cuotiguanlishujujilu.Rows(a1).Item(2)
      dxx1 = cuotiguanlishujujilu.Rows(a1).Item(3)
      dxx2 = cuotiguanlishujujilu.Rows(a1).Item(4)
      dxx3 = cuotiguanlishujujilu.Rows(a1).Item(5)
      dxx4 = cuotiguanlishujujilu.Rows(a1).Item(6)
      duoxuanCheckBox1.Text = dxx1
      duoxuanCheckBox2.Text = dxx2
      duoxuanCheckBox3.Text = dxx3
      duoxuanCheckBox4.Text = dxx4
      shitibianhaoLabel.Text = "试题编号:" + CStr(dsth)
      shitineirongLabel.Text = dstnr
      kaishikaoshiButton.Enabled = False
      zantingkaoshiButton.Enabled = True
      tiaoguobentiButton.Enabled = True
      tijiaoshijuanButton.Enabled = True
      tuichukaochangButton.Enabled = True
      xianshidaanButton.Enabled = True
      kaoshizhuangtaiLabel.Text = "考试状态:正在考试"
      kaoshijishiTimer1.Enabled = True
      Dim shijidandianshizhonei(11) As String
      shijidandianshizhonei(0) = System.DateTime.Now.Date.Year.ToString   '4位数整数表示的年份，如 1999
      shijidandianshizhonei(1) = "年"
      shijidandianshizhonei(2) = System.DateTime.Now.Date.Month.ToString  '月份，1 到 12 的整数
      shijidandianshizhonei(3) = "月"
      shijidandianshizhonei(4) = System.DateTime.Now.Date.Day.ToString    '月中的某一天，1 到 31 的整数
      shijidandianshizhonei(5) = "日"
      shijidandianshizhonei(6) = System.DateTime.Now.Hour.ToString        '小时，0 到 23 的整数
      shijidandianshizhonei(7) = "时"
      shijidandianshizhonei(8) = System.DateTime.Now.Minute.ToString      '分钟，0 到 59 的整数
      shijidandianshizhonei(9) = "分"
      shijidandianshizhonei(10) = System.DateTime.Now.Second.ToString     '秒，0 到 59 的整数
      shijidandianshizhonei(11) = "秒"
      kaishishijian = String.Concat(shijidandianshizhonei)    '将字符串数组中的元素连接起来构成一个字符串。
      jindutiaoProgressBar1.Value = dstbh

      duoxuanCheckBox1.Checked = False
      duoxuanCheckBox2.Checked = False
      duoxuanCheckBox3.Checked = False
      duoxuanCheckBox4.Checked = False
    End If
  End Sub

  ''' <summary>
  ''' Keeps duoxuananniuxzsl equal to the number of ticked option boxes for the submit check. By the
  ''' time Click runs the box has already toggled, so Checked holds the new state: a tick adds one
  ''' and an untick takes one away. A tick also stores the length of CheckBox1's text and the length
  ''' of column 7 of row a1.
  ''' </summary>
  Private Sub duoxuanCheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuanCheckBox2.Click
    If duoxuanCheckBox2.Checked = True Then
      duoxuananniuxzsl = duoxuananniuxzsl + 1
      shitixuanxiang1 = CheckBox1.Text.Length.ToString
      shitidaan1 = Len(cuotiguanlishujujilu.Rows(a1).Item(7).ToString)
    End If
    If duoxuanCheckBox2.Checked = False Then
      duoxuananniuxzsl = duoxuananniuxzsl - 1
    End If
  End Sub

  ''' <summary>
  ''' Same counting as for option 2, applied to option 3.
  ''' </summary>
  Private Sub duoxuanCheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuanCheckBox3.Click
    If duoxuanCheckBox3.Checked = True Then
      duoxuananniuxzsl = duoxuananniuxzsl + 1
      shitixuanxiang1 = CheckBox1.Text.Length.ToString
      shitidaan1 = Len(cuotiguanlishujujilu.Rows(a1).Item(7).ToString)
    End If
    If duoxuanCheckBox3.Checked = False Then
      duoxuananniuxzsl = duoxuananniuxzsl - 1
    End If
  End Sub

  ''' <summary>
  ''' Same counting as for option 2, applied to option 4.
  ''' </summary>
  Private Sub duoxuanCheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles duoxuanCheckBox4.Click
    If duoxuanCheckBox4.Checked = True Then
      duoxuananniuxzsl = duoxuananniuxzsl + 1
      shitixuanxiang1 = CheckBox1.Text.Length.ToString
      shitidaan1 = Len(cuotiguanlishujujilu.Rows(a1).Item(7).ToString)
    End If
    If duoxuanCheckBox4.Checked = False Then
      duoxuananniuxzsl = duoxuananniuxzsl - 1
    End If
  End Sub

  ''' <summary>
  ''' Process.Start with a web address hands it to the shell, which opens the page in the default
  ''' browser. The later menu handlers work the same way with other addresses.
  ''' </summary>
  Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
    Process.Start("http://www.neea.edu.cn/")
  End Sub
  ''' <summary>
  ''' Show is modeless, so this form stays usable while the settings form is open.
  ''' </summary>
  Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
    '倒计时设置响铃时间软件弹出时间软件设置 窗体
    shijianshezhi.Show()
  End Sub
  ''' <summary>
  ''' Counts guanggaoqidongjsmiao down by one per tick and acts only when it reaches exactly 0, so
  ''' it expects a positive starting value. The timer is switched off first, so the page opens and
  ''' the row is written once each time the timer is enabled.
  ''' </summary>
  Private Sub guanggaoqidongjs_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles guanggaoqidongjs.Tick
    Dim nianju1 As Integer
    Dim nianju2 As Integer
    guanggaoqidongjsmiao = guanggaoqidongjsmiao - 1
    If guanggaoqidongjsmiao = 0 Then
      guanggaoqidongjs.Enabled = False
      '安全网编辑的推广广告，同一天只显示一次
      Process.Start("http://www.2345.com/?kAFFILIATE_ID")
      ' With Option Strict Off, the ToString results convert back to Integer here and then back to
      ' text below. At hour 14, nianju2 is 14 and is stored as "14".
      nianju1 = System.DateTime.Now.Date.Day.ToString
      nianju2 = System.DateTime.Now.Hour.ToString

      datas.Open()
      ' The ? markers are filled by position, so the three AddWithValue calls must stay in the
      ' order of the SET list. The UPDATE has no WHERE clause, so every row of guanggaojilu gets
      ' these values.
      datacmd.CommandText = "update guanggaojilu set 编号=?,日期=?,时间=?"
      datacmd.Parameters.Clear()
      datacmd.Parameters.AddWithValue("@编号", CStr(guanggaobianhao))
      datacmd.Parameters.AddWithValue("@日期", CStr(nianju1))
      datacmd.Parameters.AddWithValue("@时间", CStr(nianju2))
      datacmd.Connection = datas
      datacmd.ExecuteNonQuery()
      ' Clears the parameters so a later use of the shared datacmd starts with none.
      datacmd.Parameters.Clear()
      dataada.SelectCommand = datacmd

      datas.Close()
    End If
  End Sub

  Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
    '字号设置
    zihaoshezhi.Show()
  End Sub
  Private Sub MenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem18.Click
    guanyubenruanjian.Show()
  End Sub

  Private Sub MenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem19.Click
    Process.Start("http://www.moe.gov.cn/")
  End Sub

  Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
    Process.Start("http://ntce.neea.edu.cn/")
  End Sub

  Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
    Process.Start("http://ntce.neea.edu.cn/html1/folder/1508/211-1.htm?sid=660")
  End Sub

  Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
    Process.Start("http://www.jszg.edu.cn/portal/home/index")
  End Sub


End Class
