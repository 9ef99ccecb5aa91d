''' <summary>
''' Keeps the Access table wendashitiguanlitiku in step with a ListView and two text boxes. Load
''' reads the whole table into the shared DataTable databiaoge and builds list item i from row i.
''' Each add, modify and single delete writes to the database, then reloads databiaoge and rebuilds
''' the list the same way. The click handlers use the focused item's index as a row index, store
''' that row's 编号 and 题号 in dstbh and dsth, and set dangqianxuandingzhuangtai, which modify and
''' delete require and every rebuild clears. Load, add and both deletes also count the rows of the
''' other question tables through tikuzhongliangbiaoge and show the five-table total. All database
''' work shares one connection, datas, with one command and one adapter.
''' </summary>
Public Class wendashitiguanlitiku

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Both boxes must be non-empty. Either empty box shows a message and nothing is written.
        If wendanneirongTextBox.Text = "" Then
            MsgBox("问答试题内容为空")
            Exit Sub
        End If
        If wendacankaodaanTextBox.Text = "" Then
            MsgBox("问答试题参考答案内容为空")
            Exit Sub
        End If
        ' The duplicate check compares the new text exactly with column 2 (试题内容) of each loaded
        ' row. It uses wendashitizhs as the row count, so that value must match
        ' databiaoge.Rows.Count when this runs.
        For a1 = 0 To wendashitizhs - 1
            dstnr = databiaoge.Rows(a1).Item(2)
            If wendanneirongTextBox.Text = dstnr Then
                Dim rs As Integer
                ' Yes inserts the duplicate anyway. No and Cancel both leave without writing
                ' anything.
                rs = MsgBox("当前问答内容在问答试题库中已经存在", vbYesNoCancel, "添加提示")
                If rs = vbYes Then
                    ' This path builds the same insert as the normal path below. With 5 rows
                    ' loaded, the new row gets 编号 and 题号 both 6, stored as text.
                    dstbh = wendashitizhs + 1
                    dsth = wendashitizhs + 1
                    wendashitineirong = wendanneirongTextBox.Text
                    wendashiticankaodaan = wendacankaodaanTextBox.Text
                    datas.Open()
                    datacmd.CommandText = "insert into wendashitiguanlitiku(编号,题号,试题内容,参考答案) values(?,?,?,?)"
                    datacmd.Parameters.Clear()
                    datacmd.Parameters.AddWithValue("编号", CStr(dstbh))
                    datacmd.Parameters.AddWithValue("题号", CStr(dsth))
                    datacmd.Parameters.AddWithValue("试题内容", wendashitineirong)
                    datacmd.Parameters.AddWithValue("参考答案", wendashiticankaodaan)
                    datacmd.Connection = datas
                    datacmd.ExecuteNonQuery()
                    datacmd.Parameters.Clear()
                    '创建添加记录添加
                    databiaoge.Clear()
                    ' Clear keeps the column schema, so this Fill only adds rows. The Reset below
                    ' drops both schema and rows before the second Fill.
                    datacmd.CommandText = "select * from wendashitiguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    wendashitizhs = databiaoge.Rows.Count
                    databiaoge.Reset()                       '重置内容为空
                    datacmd.CommandText = "select * from wendashitiguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    '以上3行是为了刷新题库记录
                    wendashitizhs = databiaoge.Rows.Count
                    shitishuliangLabel.Text = "试题数量:" & wendashitizhs & "题"
                    wendanneirongTextBox.Text = ""
                    wendacankaodaanTextBox.Text = ""
                    wendashitineirong = ""
                    wendashiticankaodaan = ""
                    wendashitiListView.Items.Clear()
                    dangqianxuandingzhuangtai = False
                    For a2 = 0 To wendashitizhs - 1
                        dstbh = databiaoge.Rows(a2).Item(0)
                        dsth = databiaoge.Rows(a2).Item(1)
                        wendashitineirong = databiaoge.Rows(a2).Item(2)
                        wendashiticankaodaan = databiaoge.Rows(a2).Item(3)
                        wendashitiListView.Items.Add(dstbh)
                        wendashitiListView.Items.Item(a2).SubItems.Add(dsth)
                        wendashitiListView.Items.Item(a2).SubItems.Add(wendashitineirong)
                        wendashitiListView.Items.Item(a2).SubItems.Add(wendashiticankaodaan)
                    Next
                    datas.Close()
                    ' Calling the Load handler directly reloads the table, rebuilds the list,
                    ' scrolls to the end and recomputes the totals on this form. That handler sets
                    ' only this form's label, so the next line copies the total to Form1.
                    wendashitiguanlitiku_Load(sender, e)
                    Form1.tikuzhongliangLabel.Text = tikuzhongliangLabel.Text
                    Exit Sub
                Else
                    Exit Sub
                End If
            End If

        Next
        ' In the normal path a new row is numbered one past the row count. Delete renumbers 编号 and
        ' 题号 to 1..n, so after a delete that leaves 8 rows the new row gets 9.
        dstbh = wendashitizhs + 1
        dsth = wendashitizhs + 1
        wendashitineirong = wendanneirongTextBox.Text
        wendashiticankaodaan = wendacankaodaanTextBox.Text
        datas.Open()
        ' OleDb binds the ? placeholders by position, not by the names given to AddWithValue. The
        ' values must therefore be added in the column order of the insert.
        datacmd.CommandText = "insert into wendashitiguanlitiku(编号,题号,试题内容,参考答案) values(?,?,?,?)"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("编号", CStr(dstbh))
        datacmd.Parameters.AddWithValue("题号", CStr(dsth))
        datacmd.Parameters.AddWithValue("试题内容", wendashitineirong)
        datacmd.Parameters.AddWithValue("参考答案", wendashiticankaodaan)
        datacmd.Connection = datas
        ' The row is written before the reload, so the following SELECT includes it.
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        '创建添加记录添加
        databiaoge.Clear()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        wendashitizhs = databiaoge.Rows.Count
        databiaoge.Reset()                       '重置内容为空
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        '以上3行是为了刷新题库记录
        wendashitizhs = databiaoge.Rows.Count
        shitishuliangLabel.Text = "试题数量:" & wendashitizhs & "题"
        wendanneirongTextBox.Text = ""
        wendacankaodaanTextBox.Text = ""
        wendashitineirong = ""
        wendashiticankaodaan = ""
        wendashitiListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        ' Items are added in the table's row order, so list index i matches databiaoge row i,
        ' which the click handlers rely on.
        For a1 = 0 To wendashitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            wendashitineirong = databiaoge.Rows(a1).Item(2)
            wendashiticankaodaan = databiaoge.Rows(a1).Item(3)
            wendashitiListView.Items.Add(dstbh)
            wendashitiListView.Items.Item(a1).SubItems.Add(dsth)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashitineirong)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashiticankaodaan)
        Next
        datas.Close()
        ' After an insert the count is at least 1, so the last index is valid and the new row
        ' scrolls into view.
        wendashitiListView.EnsureVisible(wendashitizhs - 1)
        datas.Open()
        ' Each count loads a whole table into tikuzhongliangbiaoge. Reset before each Fill drops
        ' the previous table's columns and rows, so Rows.Count covers only the current table.
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        panduanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        '单选试题
        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        '多选试题
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        '名词解释试题
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only the text boxes are cleared. A selected row stays selected, and dstbh and the
        ' selection flag keep their values.
        wendanneirongTextBox.Text = ""
        wendacankaodaanTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Writes the text boxes back to the row whose 编号 equals dstbh. dstbh and dsth come from the
    ''' last list click; any list refresh leaves them holding the last row's values and so clears
    ''' the selection. 编号 and 题号 are written back unchanged.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If dangqianxuandingzhuangtai = False Then MsgBox("请先指定要修改的内容", , "提示") : Exit Sub
        wendashitineirong = wendanneirongTextBox.Text
        wendashiticankaodaan = wendacankaodaanTextBox.Text
        datas.Open()
        ' The fifth value, named 原编号, fills the ? in the WHERE clause only because it is added
        ' fifth; its name has no effect.
        datacmd.CommandText = "update wendashitiguanlitiku set 编号=?,题号=?,试题内容=?,参考答案=? where 编号=?"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("编号", CStr(dstbh))
        datacmd.Parameters.AddWithValue("题号", CStr(dsth))
        datacmd.Parameters.AddWithValue("试题内容", wendashitineirong)
        datacmd.Parameters.AddWithValue("参考答案", wendashiticankaodaan)
        datacmd.Parameters.AddWithValue("原编号", CStr(dstbh))
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        ' The connection opened above is still open, so Fill uses it and leaves it open until the
        ' Close at the end. Clear keeps the columns, so Fill only re-adds the rows.
        databiaoge.Clear()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        wendashitizhs = databiaoge.Rows.Count
        shitishuliangLabel.Text = "试题数量:" & wendashitizhs & "题"
        wendashitiListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        For a1 = 0 To wendashitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            wendashitineirong = databiaoge.Rows(a1).Item(2)
            wendashiticankaodaan = databiaoge.Rows(a1).Item(3)
            wendashitiListView.Items.Add(dstbh)
            wendashitiListView.Items.Item(a1).SubItems.Add(dsth)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashitineirong)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashiticankaodaan)
        Next
        datas.Close()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Delete needs a clicked row, whose databiaoge index dangqianxuandinghang then holds.
        If dangqianxuandingzhuangtai = False Then
            MsgBox("请先指定要删除的内容", , "提示")
            Exit Sub
        End If
        Dim tips
        ' Only Yes deletes. No and Cancel leave the table unchanged.
        tips = MsgBox("你确定要删除指定内容吗?", vbYesNoCancel, "提示")
        If tips = vbYes Then
            datas.Open()
            ' The 编号 is taken from the selected data row.
            datacmd.CommandText = "delete from wendashitiguanlitiku where 编号='" & databiaoge.Rows(dangqianxuandinghang).Item(0) & "' "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            wendashitizhs = databiaoge.Rows.Count
            ' Renumbering sets 编号 and 题号 of each remaining row to its position plus one, matched
            ' on the old value. For example, deleting 编号 2 from 1,2,3,4 turns rows 1,3,4 into
            ' 1,2,3. VB evaluates the For end value once, so reassigning wendashitizhs inside the
            ' loop does not change the number of passes.
            For dangqianhang = 0 To wendashitizhs - 1
                dstbh = databiaoge.Rows(dangqianhang).Item(0)
                datacmd.CommandText = "update wendashitiguanlitiku set 编号='" & dangqianhang + 1 & "' where 编号='" & dstbh & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                ' This Fill runs the UPDATE text now in datacmd, not a SELECT. It returns no rows,
                ' so databiaoge keeps the rows read before the loop, and row dangqianhang still
                ' holds the old 题号 read next.
                dataada.Fill(databiaoge)
                wendashitizhs = databiaoge.Rows.Count

                dsth = databiaoge.Rows(dangqianhang).Item(1)
                ' 题号 gets the same renumbering, matched on its old value taken from the rows read
                ' before the loop.
                datacmd.CommandText = "update wendashitiguanlitiku set 题号='" & dangqianhang + 1 & "' where 题号='" & dsth & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                dataada.Fill(databiaoge)
                wendashitizhs = databiaoge.Rows.Count

            Next
            ' Clear, then Fill reloads the renumbered rows, and the list is rebuilt from them in
            ' row order.
            databiaoge.Clear()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            dataada.SelectCommand = datacmd
            dataada.Fill(databiaoge)
            wendashitizhs = databiaoge.Rows.Count
            shitishuliangLabel.Text = "试题数量:" & wendashitizhs & "题"
            wendashitiListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            For a1 = 0 To wendashitizhs - 1
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                wendashitineirong = databiaoge.Rows(a1).Item(2)
                wendashiticankaodaan = databiaoge.Rows(a1).Item(3)
                wendashitiListView.Items.Add(dstbh)
                wendashitiListView.Items.Item(a1).SubItems.Add(dsth)
                wendashitiListView.Items.Item(a1).SubItems.Add(wendashitineirong)
                wendashitiListView.Items.Item(a1).SubItems.Add(wendashiticankaodaan)
            Next
            datas.Close()
            ''以上是更新试题数量
            datas.Open()
            ' The other counts are refreshed as in Load before the total is recomputed and copied
            ' to Form1.
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            '单选试题
            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            '多选试题
            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            '名词解释试题
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            '统计所有题库总量
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The check looks at the loaded rows, not the database, so an empty databiaoge ends here.
        If databiaoge.Rows.Count = 0 Then
            MsgBox("没有任何问答试题数据", , "友情提示")
            Exit Sub
        End If
        Dim zhuangtai
        zhuangtai = MsgBox("您确定要全部删除题库的内容吗？将不可恢复", vbYesNoCancel, "删除提示")
        If zhuangtai = vbYes Then
            ' The DELETE text runs through Fill. datas is closed at this point, so Fill opens and
            ' closes the connection itself. A DELETE returns no rows, so the table stays empty and
            ' the label shows 0.
            databiaoge.Reset()
            datacmd.CommandText = "DELETE * from wendashitiguanlitiku "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            dataada.Fill(databiaoge)
            shitishuliangLabel.Text = "当前总数为:" & databiaoge.Rows.Count & "题"
            datas.Close()
            wendashitiListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            databiaoge.Reset()
            ' The count is set to 0 by hand because the table was reset, not reloaded. The total
            ' below then adds 0 for this table.
            wendashitizhs = 0
            MsgBox("删除完毕", , "结果提示")
            datas.Open()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            '单选试题
            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            '多选试题
            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            '名词解释试题
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        End If
    End Sub

    Private Sub wendashitiListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles wendashitiListView.DoubleClick
        ' The focused item's index is used as a databiaoge row index. This works because each
        ' rebuild adds item i from row i.
        dangqianxuandinghang = wendashitiListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        wendashitineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        wendashiticankaodaan = databiaoge.Rows(dangqianxuandinghang).Item(3)
        wendanneirongTextBox.Text = wendashitineirong
        wendacankaodaanTextBox.Text = wendashiticankaodaan
    End Sub

    Private Sub wendashitiListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wendashitiListView.Click
        ' Same as the double-click handler: it loads the clicked row into the boxes and records
        ' its 编号 and 题号 for modify and delete.
        dangqianxuandinghang = wendashitiListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        wendashitineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        wendashiticankaodaan = databiaoge.Rows(dangqianxuandinghang).Item(3)
        wendanneirongTextBox.Text = wendashitineirong
        wendacankaodaanTextBox.Text = wendashiticankaodaan
    End Sub

    Private Sub wendashitiguanlitiku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database file is tiku.mdb in the process's current directory (CurDir), opened
        ' through the ACE OLEDB 12.0 provider. The working directory therefore decides which file
        ' is used.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops columns and rows, so this Fill rebuilds the schema from this table's SELECT.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        wendashitizhs = databiaoge.Rows.Count
        datas.Close()
        shitishuliangLabel.Text = "试题数量:" & wendashitizhs & "题"
        ' With an empty bank the list stays empty and only the bank totals are loaded.
        wendashitiListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        ' Rows are added in table order, which keeps list index i equal to row i for the click
        ' handlers.
        For a1 = 0 To wendashitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            wendashitineirong = databiaoge.Rows(a1).Item(2)
            wendashiticankaodaan = databiaoge.Rows(a1).Item(3)

            wendashitiListView.Items.Add(dstbh)
            wendashitiListView.Items.Item(a1).SubItems.Add(dsth)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashitineirong)
            wendashitiListView.Items.Item(a1).SubItems.Add(wendashiticankaodaan)

        Next
        datas.Close()
        ' An empty bank has no last row to show.
        If wendashitizhs > 0 Then wendashitiListView.EnsureVisible(wendashitizhs - 1)

        datas.Open()
        ' panduanshitizhs is not queried here. The total uses whatever value it already holds,
        ' which only the add path refreshes.
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        '单选试题
        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        '多选试题
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        '名词解释试题
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        ' Load sets only this form's label. The add path copies it to Form1 after calling Load.
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        '统计所有题库总量
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Closing leaves the database and Form1's total as last written.
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Scrolls to the first item only when the list has items.
        If wendashitiListView.Items.Count > 0 Then
            wendashitiListView.EnsureVisible(0)
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' wendashitizhs equals the list's item count after each rebuild, so its last index is the
        ' bottom row. An empty table is skipped.
        If wendashitizhs > 0 Then
            wendashitiListView.EnsureVisible(wendashitizhs - 1)
        End If
    End Sub
End Class
