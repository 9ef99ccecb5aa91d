' Ends the running exam when the stop button is clicked, and picks its work from the question-type
' text in shitiliexing. For the five ordinary types it first appends an event row to kaoshijilu.
' It then reads that type's attempt count from the first kaocitongji row, adds one, shows the
' totals on the kaoshichengji form and saves the new count back. It appends a score row to
' kaoshichengjijilu and finally clears the main form, the counters and the timers. For the three
' wrong-question review types it only shows the totals and clears the form, touching no table.
' Every database step shares the connection datas, the command datacmd and the adapter dataada,
' and opens and closes datas around itself.
Partial Public Class Form1
    ''' <summary>
    ''' The eight branches are separate If blocks, not ElseIf. No branch changes shitiliexing or
    ''' chutimoshizhuangtai, so at most one runs per click. If the type text matches none of the
    ''' eight values, the click does nothing and the stop button stays enabled.
    ''' </summary>
    Private Sub tingzhikaoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tingzhikaoshiButton.Click
        ' Ordinary 判断 branch. Its steps run in a fixed order: log row, count read, display, count
        ' save, score row, reset. The score row needs the incremented attempt number, which exists
        ' only after the kaocitongji read. The counters must still hold this exam's values when
        ' they are written, so the reset has to stay last.
        If shitiliexing = "判断试题" Then
            ' The connection is opened here and stays open through the insert below, which needs
            ' it open for ExecuteNonQuery.
            datas.Open()
            datacmd.CommandText = "select * from kaoshijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Clearing first matters because Fill adds rows to whatever the DataTable already
            ' holds. Without the Clear, the count below would also include rows loaded by an
            ' earlier click.
            kaoshijilubiaoge.Clear()
            dataada.Fill(kaoshijilubiaoge)
            ' All log rows are fetched only so they can be counted; the count is the sole thing
            ' used from this table.
            kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
            ' The new log id is the current row count plus one. For example, 12 existing rows give
            ' 编号 13.
            kaoshijilubianhao = kaoshijiluzhongshu + 1
            ' Year, month, day, hour, minute and second are joined with Chinese unit characters
            ' and no zero padding. For example, hour 9, minute 7, second 2 become "9时7分2秒". Each
            ' part reads DateTime.Now on its own.
            kaoshijilushijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            ' The submit time is built the same way from fresh reads of DateTime.Now. It later
            ' fills the results form's submit label and the 提交时间 column of the score row.
            tijiaoshijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            ' The event text names which exam type was stopped; the other four ordinary branches
            ' set their own wording.
            kaoshishijian = "停止判断试题考试"
            ' The three question marks are filled in the order the parameters are added: id, time,
            ' event text.
            datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values(?,?,?)"
            ' datacmd is shared by every step, so parameters left over from an earlier command are
            ' removed before new ones are added.
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(kaoshijilubianhao))
            datacmd.Parameters.AddWithValue("?", kaoshijilushijian)
            datacmd.Parameters.AddWithValue("?", kaoshishijian)
            datacmd.Connection = datas
            ' This statement writes the log row, using the connection opened at the start of this
            ' step.
            datacmd.ExecuteNonQuery()
            ' Clearing after execution leaves the shared command with no parameters for the plain
            ' SELECT that follows.
            datacmd.Parameters.Clear()
            datas.Close()

            ' The second round trip reads the per-type attempt counters.
            datas.Open()
            datacmd.CommandText = "select * from kaocitongji"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)
            ' Column index 1 of the first row holds the 判断 count; the other ordinary branches read
            ' indexes 2 to 5. The table must have at least one row, because with none Rows(0)
            ' throws before anything is shown or saved.
            pdtdangqiankaoci = kaocitongjibiaoge.Rows(0).Item(1)
            ' For example, a stored count of 4 becomes 5. That 5 is what is shown, saved back and
            ' written into the score row.
            pdtdangqiankaoci = pdtdangqiankaoci + 1
            ' The connection is closed before the form work; the save below reopens it.
            datas.Close()

            ' The results form is filled from the counters while they still hold this exam's
            ' numbers. They are zeroed only at the end of the branch.
            kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(pdtdangqiankaoci)
            ' kaishishijian is not set in this handler; it shows whatever start time the field
            ' already holds.
            kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
            kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
            kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
            kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
            kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
            kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
            ' The question total comes from panduanshitizhs, this type's own total; each branch
            ' uses its type's total field.
            kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(panduanshitizhs)
            kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
            kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
            ' The form is shown before the new count is saved. If the update below fails, the form
            ' already displays a number that was never stored.
            kaoshichengji.Show()

            ' The third round trip stores the incremented count.
            datas.Open()
            ' The update targets the row whose 编号 is 1, while the read took whichever row came
            ' first. The two refer to the same row only when row 1 is returned first.
            datacmd.CommandText = "update kaocitongji set 判断试题考次=? where 编号=?"
            datacmd.Parameters.Clear()
            ' The values are bound in placeholder order, new count first and key second, both
            ' converted to text with CStr.
            datacmd.Parameters.AddWithValue("?", CStr(pdtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", CStr(1))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            ' The connection is closed after the count is saved, and the score step reopens it.
            datas.Close()

            ' The fourth round trip appends the score row, using the same count-plus-one id scheme
            ' as the log.
            datas.Open()
            datacmd.CommandText = "select * from kaoshichengjijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()
            dataada.Fill(chengjitongjibiaoge)
            ' As with the log, the adapter's table is cleared first so the count reflects only
            ' this read.
            chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count
            ' For example, 30 stored score rows give the new row 编号 31.
            chengjitongjibianhao = chengjitongjishujuzhongshu + 1
            ' The ten columns are filled positionally, so the ten AddWithValue calls below must
            ' keep exactly this order.
            datacmd.CommandText = "insert into kaoshichengjijilu(编号,当前考次,开始时间,提交时间,正确试题,错误试题,跳过试题,试题数量,试题类型,出题模式) values(?,?,?,?,?,?,?,?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(chengjitongjibianhao))
            ' The attempt number stored here is the incremented value computed above, matching
            ' what the form shows.
            datacmd.Parameters.AddWithValue("?", CStr(pdtdangqiankaoci))
            ' Appending "" turns a Nothing start time into an empty string, so the parameter
            ' always carries a string value.
            datacmd.Parameters.AddWithValue("?", kaishishijian & "")
            datacmd.Parameters.AddWithValue("?", tijiaoshijian)
            datacmd.Parameters.AddWithValue("?", CStr(shitizhengqueshuliang))
            datacmd.Parameters.AddWithValue("?", CStr(shiticuowushuliang))
            datacmd.Parameters.AddWithValue("?", CStr(tiaoguoshitishuliang))
            ' The 试题数量 column gets the type's total question count, not the number answered.
            datacmd.Parameters.AddWithValue("?", CStr(panduanshitizhs))
            datacmd.Parameters.AddWithValue("?", shitiliexing)
            ' Like the start time, the mode text is concatenated with "" so a Nothing value is
            ' sent as an empty string.
            datacmd.Parameters.AddWithValue("?", chutimoshizhuangtai & "")
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            ' From here the main form is returned to its idle captions, with values removed and
            ' only the prefixes left.
            xianzaishijianLabel.Text = "现在时间:"
            shitibianhaoLabel.Text = "试题编号:"
            ' This branch leaves the content label on its placeholder caption; several later
            ' branches blank it instead.
            shitineirongLabel.Text = "试题内容显示处"
            kaoshijishiLabel.Text = "考试计时:"
            kaoshizhuangtaiLabel.Text = "考试状态:"
            ' After stopping, only the start button stays usable. Stop, continue, skip and
            ' show-answer are disabled so the same exam cannot be stopped twice.
            tingzhikaoshiButton.Enabled = False
            kaishikaoshiButton.Enabled = True
            jixukaoshiButton.Enabled = False
            tiaoguobentiButton.Enabled = False
            xianshidaanButton.Enabled = False
            ' The progress bar returns to zero for the next exam.
            jindutiaoProgressBar1.Value = 0
            huidazhengqueLabel.Text = "回答正确:"
            huidacuowuLabel.Text = "回答错误:"
            tiaoguoshitiLabel.Text = "跳过试题:"
            wanchengshitiLabel.Text = "完成试题:"

            ' The four counters are zeroed only after the score row has used them. Moving these
            ' lines above the insert would store zeros.
            tiaoguoshitishuliang = 0
            shitizhengqueshuliang = 0
            shiticuowushuliang = 0
            wanchengshitishuliang = 0
            ' Both timers are disabled. Nothing in this handler enables them again.
            xianzaishijianTimer1.Enabled = False
            kaoshijishiTimer1.Enabled = False
            ' The answer area goes back to its generic caption.
            shitidaanxianshiLabel.Text = "试题答案:"
        End If

        ' Ordinary 单选 branch. It follows the same sequence as the 判断 branch, but reads column
        ' index 2, uses danxuanshitizhs as the total, and also clears the four radio buttons.
        If shitiliexing = "单选试题" Then
            datas.Open()
            datacmd.CommandText = "select * from kaoshijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaoshijilubiaoge.Clear()
            dataada.Fill(kaoshijilubiaoge)
            kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
            kaoshijilubianhao = kaoshijiluzhongshu + 1
            kaoshijilushijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            tijiaoshijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            ' This event text marks a single-choice stop in the log table.
            kaoshishijian = "停止单选试题考试"
            datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values(?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(kaoshijilubianhao))
            datacmd.Parameters.AddWithValue("?", kaoshijilushijian)
            datacmd.Parameters.AddWithValue("?", kaoshishijian)
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaocitongji"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)
            ' Index 2 of the first kaocitongji row is the single-choice counter. The empty-table
            ' rule above applies here too.
            danxtdangqiankaoci = kaocitongjibiaoge.Rows(0).Item(2)
            danxtdangqiankaoci = danxtdangqiankaoci + 1
            datas.Close()

            kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(danxtdangqiankaoci)
            kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
            kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
            kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
            kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
            kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
            kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
            ' The single-choice total is shown and later written as 试题数量.
            kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(danxuanshitizhs)
            kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
            kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
            kaoshichengji.Show()

            datas.Open()
            ' The single-choice count is saved to the 单选试题考次 column of row 编号 1.
            datacmd.CommandText = "update kaocitongji set 单选试题考次=? where 编号=?"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(danxtdangqiankaoci))
            ' The key is always 1, so only one counter row is ever updated.
            datacmd.Parameters.AddWithValue("?", CStr(1))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            ' The single-choice score row gets its id from the current row count plus one.
            datas.Open()
            datacmd.CommandText = "select * from kaoshichengjijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()
            dataada.Fill(chengjitongjibiaoge)
            chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count
            chengjitongjibianhao = chengjitongjishujuzhongshu + 1
            datacmd.CommandText = "insert into kaoshichengjijilu(编号,当前考次,开始时间,提交时间,正确试题,错误试题,跳过试题,试题数量,试题类型,出题模式) values(?,?,?,?,?,?,?,?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(chengjitongjibianhao))
            datacmd.Parameters.AddWithValue("?", CStr(danxtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", kaishishijian & "")
            datacmd.Parameters.AddWithValue("?", tijiaoshijian)
            datacmd.Parameters.AddWithValue("?", CStr(shitizhengqueshuliang))
            datacmd.Parameters.AddWithValue("?", CStr(shiticuowushuliang))
            datacmd.Parameters.AddWithValue("?", CStr(tiaoguoshitishuliang))
            datacmd.Parameters.AddWithValue("?", CStr(danxuanshitizhs))
            datacmd.Parameters.AddWithValue("?", shitiliexing)
            datacmd.Parameters.AddWithValue("?", chutimoshizhuangtai & "")
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            xianzaishijianLabel.Text = "现在时间:"
            shitibianhaoLabel.Text = "试题编号:"
            shitineirongLabel.Text = "试题内容显示处"
            kaoshijishiLabel.Text = "考试计时:"
            kaoshizhuangtaiLabel.Text = "考试状态:"
            tingzhikaoshiButton.Enabled = False
            kaishikaoshiButton.Enabled = True
            jixukaoshiButton.Enabled = False
            tiaoguobentiButton.Enabled = False
            xianshidaanButton.Enabled = False
            jindutiaoProgressBar1.Value = 0
            huidazhengqueLabel.Text = "回答正确:"
            huidacuowuLabel.Text = "回答错误:"
            ' Unlike the 判断 branch, this caption has no trailing colon.
            tiaoguoshitiLabel.Text = "跳过试题"
            wanchengshitiLabel.Text = "完成试题:"
            tiaoguoshitishuliang = 0
            shitizhengqueshuliang = 0
            shiticuowushuliang = 0
            wanchengshitishuliang = 0
            ' The radio buttons are unchecked and given back their placeholder captions, so no
            ' option text or choice from the stopped exam remains.
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            RadioButton1.Text = "单选一"
            RadioButton2.Text = "单选二"
            RadioButton3.Text = "单选三"
            RadioButton4.Text = "单选四"
            ' Both timers stop here too, after all counters and controls are reset.
            xianzaishijianTimer1.Enabled = False
            kaoshijishiTimer1.Enabled = False
            shitidaanxianshiLabel.Text = "试题答案:"
        End If

        ' Ordinary 多选 branch. It uses the same sequence with column index 3 and the
        ' duoxuanshitizhs total, and also resets the four check boxes.
        If shitiliexing = "多选试题" Then
            datas.Open()
            datacmd.CommandText = "select * from kaoshijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaoshijilubiaoge.Clear()
            dataada.Fill(kaoshijilubiaoge)
            kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
            kaoshijilubianhao = kaoshijiluzhongshu + 1
            kaoshijilushijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            tijiaoshijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            ' This event text marks a multiple-choice stop in the log table.
            kaoshishijian = "停止多选试题考试"
            datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values(?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(kaoshijilubianhao))
            datacmd.Parameters.AddWithValue("?", kaoshijilushijian)
            datacmd.Parameters.AddWithValue("?", kaoshishijian)
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaocitongji"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)
            ' Index 3 holds the multiple-choice count. For example, a stored 2 becomes attempt 3.
            duoxtdangqiankaoci = kaocitongjibiaoge.Rows(0).Item(3)
            duoxtdangqiankaoci = duoxtdangqiankaoci + 1
            datas.Close()

            kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(duoxtdangqiankaoci)
            kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
            kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
            kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
            kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
            kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
            kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
            ' The multiple-choice total is displayed here and later stored in the score row.
            kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(duoxuanshitizhs)
            kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
            kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
            kaoshichengji.Show()

            datas.Open()
            ' The new count is written to the 多选试题考次 column of row 编号 1.
            datacmd.CommandText = "update kaocitongji set 多选试题考次=? where 编号=?"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(duoxtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", CStr(1))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaoshichengjijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()
            dataada.Fill(chengjitongjibiaoge)
            chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count
            chengjitongjibianhao = chengjitongjishujuzhongshu + 1
            datacmd.CommandText = "insert into kaoshichengjijilu(编号,当前考次,开始时间,提交时间,正确试题,错误试题,跳过试题,试题数量,试题类型,出题模式) values(?,?,?,?,?,?,?,?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(chengjitongjibianhao))
            datacmd.Parameters.AddWithValue("?", CStr(duoxtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", kaishishijian & "")
            datacmd.Parameters.AddWithValue("?", tijiaoshijian)
            datacmd.Parameters.AddWithValue("?", CStr(shitizhengqueshuliang))
            datacmd.Parameters.AddWithValue("?", CStr(shiticuowushuliang))
            datacmd.Parameters.AddWithValue("?", CStr(tiaoguoshitishuliang))
            datacmd.Parameters.AddWithValue("?", CStr(duoxuanshitizhs))
            datacmd.Parameters.AddWithValue("?", shitiliexing)
            datacmd.Parameters.AddWithValue("?", chutimoshizhuangtai & "")
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            xianzaishijianLabel.Text = "现在时间:"
            shitibianhaoLabel.Text = "试题编号:"
            shitineirongLabel.Text = "试题内容显示处"
            kaoshijishiLabel.Text = "考试计时:"
            kaoshizhuangtaiLabel.Text = "考试状态:"
            tingzhikaoshiButton.Enabled = False
            kaishikaoshiButton.Enabled = True
            jixukaoshiButton.Enabled = False
            tiaoguobentiButton.Enabled = False
            xianshidaanButton.Enabled = False
            jindutiaoProgressBar1.Value = 0
            huidazhengqueLabel.Text = "回答正确:"
            huidacuowuLabel.Text = "回答错误:"
            tiaoguoshitiLabel.Text = "跳过试题"
            wanchengshitiLabel.Text = "完成试题:"
            tiaoguoshitishuliang = 0
            shitizhengqueshuliang = 0
            shiticuowushuliang = 0
            wanchengshitishuliang = 0
            ' The check boxes get their placeholder captions back before they are unchecked.
            CheckBox1.Text = "多选一"
            CheckBox2.Text = "多选二"
            CheckBox3.Text = "多选三"
            CheckBox4.Text = "多选四"
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            CheckBox4.Checked = False
            ' duoxuananniuxzsl is zeroed together with unchecking all four boxes, so both start
            ' the next exam at nothing selected.
            duoxuananniuxzsl = 0
            xianzaishijianTimer1.Enabled = False
            kaoshijishiTimer1.Enabled = False
            shitidaanxianshiLabel.Text = "试题答案:"
        End If

        ' 名词解释 branch, reading column index 4. Its reset is reduced: only the skip count and its
        ' label are cleared. The correct, wrong and completed counts and their labels keep their
        ' values.
        If shitiliexing = "名词解释" Then
            datas.Open()
            datacmd.CommandText = "select * from kaoshijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaoshijilubiaoge.Clear()
            dataada.Fill(kaoshijilubiaoge)
            kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
            kaoshijilubianhao = kaoshijiluzhongshu + 1
            kaoshijilushijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            tijiaoshijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            ' This event text marks a term-definition stop in the log table.
            kaoshishijian = "停止名词解释考试"
            datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values(?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(kaoshijilubianhao))
            datacmd.Parameters.AddWithValue("?", kaoshijilushijian)
            datacmd.Parameters.AddWithValue("?", kaoshishijian)
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaocitongji"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)
            ' Index 4 holds the term-definition attempt count.
            mcjsdangqiankaoci = kaocitongjibiaoge.Rows(0).Item(4)
            mcjsdangqiankaoci = mcjsdangqiankaoci + 1
            datas.Close()

            kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(mcjsdangqiankaoci)
            kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
            kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
            kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
            kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
            kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
            kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
            ' mingcijieshizhs supplies the question total for this type.
            kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(mingcijieshizhs)
            kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
            kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
            kaoshichengji.Show()

            datas.Open()
            ' The term-definition counter is saved to the 名词解释考次 column.
            datacmd.CommandText = "update kaocitongji set 名词解释考次=? where 编号=?"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(mcjsdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", CStr(1))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaoshichengjijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()
            dataada.Fill(chengjitongjibiaoge)
            chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count
            chengjitongjibianhao = chengjitongjishujuzhongshu + 1
            datacmd.CommandText = "insert into kaoshichengjijilu(编号,当前考次,开始时间,提交时间,正确试题,错误试题,跳过试题,试题数量,试题类型,出题模式) values(?,?,?,?,?,?,?,?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(chengjitongjibianhao))
            datacmd.Parameters.AddWithValue("?", CStr(mcjsdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", kaishishijian & "")
            datacmd.Parameters.AddWithValue("?", tijiaoshijian)
            datacmd.Parameters.AddWithValue("?", CStr(shitizhengqueshuliang))
            datacmd.Parameters.AddWithValue("?", CStr(shiticuowushuliang))
            datacmd.Parameters.AddWithValue("?", CStr(tiaoguoshitishuliang))
            datacmd.Parameters.AddWithValue("?", CStr(mingcijieshizhs))
            datacmd.Parameters.AddWithValue("?", shitiliexing)
            datacmd.Parameters.AddWithValue("?", chutimoshizhuangtai & "")
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            ' The idle captions are restored as in the other ordinary branches.
            xianzaishijianLabel.Text = "现在时间:"
            shitibianhaoLabel.Text = "试题编号:"
            shitineirongLabel.Text = "试题内容显示处"
            kaoshijishiLabel.Text = "考试计时:"
            kaoshizhuangtaiLabel.Text = "考试状态:"
            ' This second assignment overrides the placeholder set a few lines up, so the content
            ' label ends empty.
            shitineirongLabel.Text = ""
            tingzhikaoshiButton.Enabled = False
            kaishikaoshiButton.Enabled = True
            jixukaoshiButton.Enabled = False
            tiaoguobentiButton.Enabled = False
            xianshidaanButton.Enabled = False
            ' The progress bar returns to zero here too.
            jindutiaoProgressBar1.Value = 0
            tiaoguoshitiLabel.Text = "跳过试题"
            ' Only this counter is zeroed in this branch. The correct, wrong and completed
            ' counters carry their current values into the next exam.
            tiaoguoshitishuliang = 0
            xianzaishijianTimer1.Enabled = False
            kaoshijishiTimer1.Enabled = False
            ' The answer label gets a caption specific to reference answers for this type.
            shitidaanxianshiLabel.Text = "名词解释参考答案显示:"
        End If

        ' 问答 branch. It mirrors the 名词解释 branch, with column index 5, the wendashitizhs total and
        ' the same reduced reset.
        If shitiliexing = "问答试题" Then
            datas.Open()
            datacmd.CommandText = "select * from kaoshijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaoshijilubiaoge.Clear()
            dataada.Fill(kaoshijilubiaoge)
            kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
            kaoshijilubianhao = kaoshijiluzhongshu + 1
            kaoshijilushijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            tijiaoshijian = System.DateTime.Now.Date.Year.ToString + "年" + System.DateTime.Now.Date.Month.ToString + "月" + System.DateTime.Now.Date.Day.ToString + "日" + System.DateTime.Now.Hour.ToString + "时" + System.DateTime.Now.Minute.ToString + "分" + System.DateTime.Now.Second.ToString + "秒"
            kaoshishijian = "停止问答试题考试"
            datacmd.CommandText = "insert into kaoshijilu(编号,记录时间,记录事件) values(?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(kaoshijilubianhao))
            datacmd.Parameters.AddWithValue("?", kaoshijilushijian)
            datacmd.Parameters.AddWithValue("?", kaoshishijian)
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaocitongji"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)
            ' Index 5 holds the question-and-answer attempt count.
            wdtdangqiankaoci = kaocitongjibiaoge.Rows(0).Item(5)
            wdtdangqiankaoci = wdtdangqiankaoci + 1
            datas.Close()

            kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(wdtdangqiankaoci)
            kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
            kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
            kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
            kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
            kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
            kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
            ' The question total comes from wendashitizhs.
            kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(wendashitizhs)
            kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
            kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
            kaoshichengji.Show()

            datas.Open()
            ' The question-and-answer counter is saved to the 问答试题考次 column.
            datacmd.CommandText = "update kaocitongji set 问答试题考次=? where 编号=?"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(wdtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", CStr(1))
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from kaoshichengjijilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()
            dataada.Fill(chengjitongjibiaoge)
            chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count
            chengjitongjibianhao = chengjitongjishujuzhongshu + 1
            datacmd.CommandText = "insert into kaoshichengjijilu(编号,当前考次,开始时间,提交时间,正确试题,错误试题,跳过试题,试题数量,试题类型,出题模式) values(?,?,?,?,?,?,?,?,?,?)"
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", CStr(chengjitongjibianhao))
            datacmd.Parameters.AddWithValue("?", CStr(wdtdangqiankaoci))
            datacmd.Parameters.AddWithValue("?", kaishishijian & "")
            datacmd.Parameters.AddWithValue("?", tijiaoshijian)
            datacmd.Parameters.AddWithValue("?", CStr(shitizhengqueshuliang))
            datacmd.Parameters.AddWithValue("?", CStr(shiticuowushuliang))
            datacmd.Parameters.AddWithValue("?", CStr(tiaoguoshitishuliang))
            datacmd.Parameters.AddWithValue("?", CStr(wendashitizhs))
            datacmd.Parameters.AddWithValue("?", shitiliexing)
            datacmd.Parameters.AddWithValue("?", chutimoshizhuangtai & "")
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datas.Close()

            xianzaishijianLabel.Text = "现在时间:"
            shitibianhaoLabel.Text = "试题编号:"
            shitineirongLabel.Text = "试题内容显示处"
            kaoshijishiLabel.Text = "考试计时:"
            kaoshizhuangtaiLabel.Text = "考试状态:"
            ' As in the term-definition branch, the content label is left blank rather than
            ' showing its placeholder.
            shitineirongLabel.Text = ""
            tingzhikaoshiButton.Enabled = False
            kaishikaoshiButton.Enabled = True
            jixukaoshiButton.Enabled = False
            tiaoguobentiButton.Enabled = False
            xianshidaanButton.Enabled = False
            jindutiaoProgressBar1.Value = 0
            tiaoguoshitiLabel.Text = "跳过试题"
            ' Only the skip counter is reset in this branch.
            tiaoguoshitishuliang = 0
            xianzaishijianTimer1.Enabled = False
            kaoshijishiTimer1.Enabled = False
            ' The answer label gets the reference-answer caption for this type.
            shitidaanxianshiLabel.Text = "问答试题参考答案显示:"
        End If

        ' 判断错题 review branch. It does no database work: no log row, no counter read, increment or
        ' save, and no score row.
        If shitiliexing = "判断错题" Then
            ' The sequential and random blocks are identical. Any other mode text leaves the form
            ' untouched and the stop button enabled.
            If chutimoshizhuangtai = "顺序模式" Then
                ' pdtdangqiankaoci is shown as the field currently holds it, without reading or
                ' incrementing it. tijiaoshijian is also not refreshed in the review branches.
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(pdtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                ' The question total here is cuotijiluzhs, the wrong-question count, not the
                ' per-type total.
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The reset resembles the ordinary 判断 branch but also clears the 题号 label, which
                ' only the review branches touch.
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                ' tihaoLabel is reset only in the review branches.
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                ' Counters are zeroed after the form has read them; they are not stored anywhere
                ' in this branch.
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
            ' Random-mode variant; its statements match the sequential block above line for line.
            If chutimoshizhuangtai = "随机模式" Then
                ' Here too the attempt number is displayed unchanged.
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(pdtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The same idle reset as the sequential block follows.
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
        End If

        ' 单选错题 review branch. It shows danxtdangqiankaoci unchanged and resets the
        ' danxuanRadioButton controls, which are separate from RadioButton1 to RadioButton4.
        If shitiliexing = "单选错题" Then
            ' Sequential-mode handling for single-choice review.
            If chutimoshizhuangtai = "顺序模式" Then
                ' The attempt number shown is whatever danxtdangqiankaoci already holds.
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(danxtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                ' The total is again the wrong-question count cuotijiluzhs.
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The review radio buttons get their placeholder captions back and are then
                ' unchecked.
                danxuanRadioButton1.Text = "错题单选一"
                danxuanRadioButton2.Text = "错题单选二"
                danxuanRadioButton3.Text = "错题单选三"
                danxuanRadioButton4.Text = "错题单选四"
                ' Unchecking all four leaves no option chosen for the next exam.
                danxuanRadioButton1.Checked = False
                danxuanRadioButton2.Checked = False
                danxuanRadioButton3.Checked = False
                danxuanRadioButton4.Checked = False
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
            ' Random-mode single-choice review, identical to the sequential block.
            If chutimoshizhuangtai = "随机模式" Then
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(danxtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The same review radio-button reset is applied.
                danxuanRadioButton1.Text = "错题单选一"
                danxuanRadioButton2.Text = "错题单选二"
                danxuanRadioButton3.Text = "错题单选三"
                danxuanRadioButton4.Text = "错题单选四"
                danxuanRadioButton1.Checked = False
                danxuanRadioButton2.Checked = False
                danxuanRadioButton3.Checked = False
                danxuanRadioButton4.Checked = False
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
        End If

        ' 多选错题 review branch. It shows duoxtdangqiankaoci unchanged and resets the duoxuanCheckBox
        ' controls, not CheckBox1 to CheckBox4.
        If shitiliexing = "多选错题" Then
            If chutimoshizhuangtai = "顺序模式" Then
                ' The multiple-choice attempt number is displayed as it stands.
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(duoxtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                ' The question total shown is cuotijiluzhs.
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The review check boxes get their placeholder captions back before being
                ' unchecked.
                duoxuanCheckBox1.Text = "错题多选一"
                duoxuanCheckBox2.Text = "错题多选二"
                duoxuanCheckBox3.Text = "错题多选三"
                duoxuanCheckBox4.Text = "错题多选四"
                duoxuanCheckBox1.Checked = False
                duoxuanCheckBox2.Checked = False
                duoxuanCheckBox3.Checked = False
                duoxuanCheckBox4.Checked = False
                ' duoxuananniuxzsl is zeroed together with the review check boxes, as in the
                ' ordinary multiple-choice branch.
                duoxuananniuxzsl = 0
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
            ' Random-mode multiple-choice review, matching the sequential block.
            If chutimoshizhuangtai = "随机模式" Then
                kaoshichengji.dangqiankaociLabel.Text = "当前考次:" + CStr(duoxtdangqiankaoci)
                kaoshichengji.kaishishijianLabel.Text = "开始时间:" + kaishishijian
                kaoshichengji.tijiaoshijianLabel.Text = "提交时间:" + tijiaoshijian
                kaoshichengji.zhengqueshitiLabel.Text = "正确试题:" + CStr(shitizhengqueshuliang)
                kaoshichengji.cuowushitiLabel.Text = "错误试题:" + CStr(shiticuowushuliang)
                kaoshichengji.tiaoguoshitiLabel.Text = "跳过试题:" + CStr(tiaoguoshitishuliang)
                kaoshichengji.wanchengshitiLabel.Text = "完成试题:" + CStr(wanchengshitishuliang)
                kaoshichengji.shitishuliangLabel.Text = "试题数量:" + CStr(cuotijiluzhs)
                kaoshichengji.shitileixingLabel.Text = "试题类型:" + shitiliexing
                kaoshichengji.chutimushiLabel.Text = "出题模式:" + chutimoshizhuangtai
                kaoshichengji.Show()

                ' The same check-box reset is applied in random mode.
                duoxuanCheckBox1.Text = "错题多选一"
                duoxuanCheckBox2.Text = "错题多选二"
                duoxuanCheckBox3.Text = "错题多选三"
                duoxuanCheckBox4.Text = "错题多选四"
                duoxuanCheckBox1.Checked = False
                duoxuanCheckBox2.Checked = False
                duoxuanCheckBox3.Checked = False
                duoxuanCheckBox4.Checked = False
                ' This zeroes the same field as the sequential block does.
                duoxuananniuxzsl = 0
                xianzaishijianLabel.Text = "现在时间:"
                shitibianhaoLabel.Text = "试题编号:"
                tihaoLabel.Text = "试题题号:"
                shitineirongLabel.Text = "试题内容显示处"
                kaoshijishiLabel.Text = "考试计时:"
                kaoshizhuangtaiLabel.Text = "考试状态:"
                shitineirongLabel.Text = ""
                tingzhikaoshiButton.Enabled = False
                kaishikaoshiButton.Enabled = True
                jixukaoshiButton.Enabled = False
                tiaoguobentiButton.Enabled = False
                xianshidaanButton.Enabled = False
                jindutiaoProgressBar1.Value = 0
                huidazhengqueLabel.Text = "回答正确:"
                huidacuowuLabel.Text = "回答错误:"
                tiaoguoshitiLabel.Text = "跳过试题"
                wanchengshitiLabel.Text = "完成试题:"
                tiaoguoshitishuliang = 0
                shitizhengqueshuliang = 0
                shiticuowushuliang = 0
                wanchengshitishuliang = 0
                xianzaishijianTimer1.Enabled = False
                kaoshijishiTimer1.Enabled = False
                shitidaanxianshiLabel.Text = "试题答案:"
            End If
        End If
    End Sub
End Class
