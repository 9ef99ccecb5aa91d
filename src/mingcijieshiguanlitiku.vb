
''' <summary>
''' Manages the rows of the mingcijieshiguanlitiku table in the Access file tiku.mdb in the current
''' directory. It loads the rows into databiaoge and mirrors them into mingcijieshiListView, and it
''' adds, updates, deletes and clears rows using the two text boxes. Every change re-queries the
''' table, refreshes the count label and rebuilds the list so that list item i always shows
''' DataTable row i; the click handlers depend on this to map a clicked item back to its row. The
''' selection is kept in dangqianxuandinghang, dstbh, dsth and the flag dangqianxuandingzhuangtai,
''' and each rebuild sets the flag to False, so editing or deleting needs a fresh click. Add,
''' delete, clear and load also count the four other question tables and show the sum of all five
''' counts as the bank total. The shared connection datas is opened and closed around each batch of
''' commands, so a handler must start with it closed, because opening an open OleDbConnection
''' throws.
''' </summary>
Public Class mingcijieshiguanlitiku

    ''' <summary>
    ''' Add handler: it checks that both boxes are filled, asks before inserting a duplicate
    ''' question text, and inserts the row with both 编号 and 题号 set to the current row count plus
    ''' one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tips As MsgBoxResult

        ' Only an exactly empty string is rejected, so a box holding just spaces passes this
        ' check.
        If mcjsshitineirongTextBox.Text = "" Then
            MsgBox("名语解释输入内容为空", , "提示")
            Return
        End If

        If cankaodaanTextBox.Text = "" Then
            MsgBox("参考答案输入内容为空", , "提示")
            Return
        End If


        ' Duplicate check against column 2 (the question text) of every loaded row. It relies on
        ' mingcijieshizhs matching the row count of databiaoge. Yes jumps to tianjiashiti and
        ' inserts the duplicate anyway; No or Cancel adds nothing.
        For a1 = 0 To mingcijieshizhs - 1 Step 1 '检测题库是否有相同的试题存在
            dstnr = databiaoge.Rows(a1).Item(2)
            If mcjsshitineirongTextBox.Text = dstnr Then
                tips = MsgBox("当前试题内容在试题库中已经存在", MsgBoxStyle.YesNoCancel, "添加提示")
                If tips = MsgBoxResult.Yes Then '是
                    GoTo tianjiashiti
                Else
                    Return
                End If
            End If
        Next


        ' The new number is the count, not the largest existing 编号. With 5 rows the new row gets
        ' 6, which fits only while 编号 runs 1..n, and the delete handler's renumbering keeps it
        ' that way.
        dstbh = mingcijieshizhs + 1
        dsth = mingcijieshizhs + 1
        mingcijieshineirong = mcjsshitineirongTextBox.Text
        mingcijieshicankaodaan = cankaodaanTextBox.Text

        datas.Open()
        ' OLE DB binds "?" placeholders by position, so the two AddWithValue calls must stay in
        ' this order: content first, then the reference answer.
        datacmd.CommandText = "insert into mingcijieshiguanlitiku(编号,题号,试题内容,参考答案) values('" & dstbh & "','" & dsth & "',?,?)"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("?", mingcijieshineirong)
        datacmd.Parameters.AddWithValue("?", mingcijieshicankaodaan)
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        ' datacmd is reused by the selects below, so its parameters are cleared here so that no
        ' stale values travel with the next command.
        datacmd.Parameters.Clear()


        ' Fill appends to the rows already in the table, so databiaoge is emptied first; otherwise
        ' every row would appear twice after the refill.
        databiaoge.Clear()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        databiaoge.Clear()
        dataada.Fill(databiaoge)
        ' The count is refreshed from the reloaded table because the list rebuild and later
        ' numbering both use it.
        mingcijieshizhs = databiaoge.Rows.Count '每回合重新记录试题总数
        shitishuliangLabel.Text = "试题数量:" & mingcijieshizhs & "题"
        datas.Close()


        '添加完清空
        mcjsshitineirongTextBox.Text = ""
        cankaodaanTextBox.Text = ""
        mingcijieshicankaodaan = ""
        mingcijieshineirong = ""
        '试题列表框清空重新加载
        mingcijieshiListView.Items.Clear()
        ' The rebuilt list no longer has a meaningful selection, so the flag is cleared and
        ' Button4 and Button5 refuse to act until the user clicks a row again.
        dangqianxuandingzhuangtai = False
        ' Item a1 is built from row a1, with subitems in column order 题号, content, answer, which
        ' keeps list indexes equal to DataTable row indexes for the click handlers.
        For a1 = 0 To mingcijieshizhs - 1 Step 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            mingcijieshineirong = databiaoge.Rows(a1).Item(2)
            mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3)
            mingcijieshiListView.Items.Add(dstbh)
            mingcijieshiListView.Items(a1).SubItems.Add(dsth)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshineirong)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshicankaodaan)
        Next

        '限制显示最后一题
        mingcijieshiListView.EnsureVisible(mingcijieshizhs - 1)

        '有用请注意
        '显示更新后的总题库
        datas.Open()
        ' Reset drops both rows and columns, so each differently shaped table fills cleanly into
        ' the one shared DataTable. Only its row count is kept.
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        panduanshitizhs = tikuzhongliangbiaoge.Rows.Count  '判断题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '单选题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '多选题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count  '问答题目事表中记录条数
        datas.Close()

        ' The total is the sum of the five per-type counts; for example, 10+20+5+3+2 gives 40.
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        ' The main form shows the same total, so it is updated here as well.
        Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        Return

' Reached only through the GoTo when the user answered Yes to the duplicate prompt. The insert is
' the same as above, so the duplicate text is stored under a new number.
tianjiashiti:
        dstbh = mingcijieshizhs + 1
        dsth = mingcijieshizhs + 1
        mingcijieshineirong = mcjsshitineirongTextBox.Text
        mingcijieshicankaodaan = cankaodaanTextBox.Text

        datas.Open()
        datacmd.CommandText = "insert into mingcijieshiguanlitiku(编号,题号,试题内容,参考答案) values('" & dstbh & "','" & dsth & "',?,?)"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("?", mingcijieshineirong)
        datacmd.Parameters.AddWithValue("?", mingcijieshicankaodaan)
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()


        ' The count comes from this fill. The Reset and second fill below leave databiaoge with
        ' the same rows and a freshly built set of columns.
        databiaoge.Clear()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        mingcijieshizhs = databiaoge.Rows.Count '每回合重新记录试题总数

        databiaoge.Reset()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        shitishuliangLabel.Text = "试题数量:" & mingcijieshizhs & "题"
        datas.Close()


        '添加完清空
        mcjsshitineirongTextBox.Text = ""
        cankaodaanTextBox.Text = ""
        mingcijieshicankaodaan = ""
        mingcijieshineirong = ""
        '试题列表框清空重新加载
        mingcijieshiListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        ' This rebuild is repeated by the Load call below, which also rebuilds the list from a
        ' fresh query.
        For a As Integer = 0 To mingcijieshizhs - 1 Step 1
            dstbh = databiaoge.Rows(a).Item(0)
            dsth = databiaoge.Rows(a).Item(1)
            mingcijieshineirong = databiaoge.Rows(a).Item(2)
            mingcijieshicankaodaan = databiaoge.Rows(a).Item(3)
            mingcijieshiListView.Items.Add(dstbh)
            mingcijieshiListView.Items(a).SubItems.Add(dsth)
            mingcijieshiListView.Items(a).SubItems.Add(mingcijieshineirong)
            mingcijieshiListView.Items(a).SubItems.Add(mingcijieshicankaodaan)
        Next
        ' Calling the Load handler reloads the list and recomputes the bank total into this form's
        ' label; datas was closed above, as Load requires.
        mingcijieshiguanlitiku_Load(sender, e)
        ' Load sets only this form's label, so its text is copied to the main form afterward.
        Form1.tikuzhongliangLabel.Text = tikuzhongliangLabel.Text
    End Sub

    ''' <summary>
    ''' This clears the boxes only. The selection flag and dstbh stay as they were, so a following
    ''' update would write the empty box contents to the selected row.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        mcjsshitineirongTextBox.Text = ""
        cankaodaanTextBox.Text = ""
    End Sub

    ''' <summary>
    ''' Updates the row whose 编号 equals dstbh. The list click handlers set dstbh to the clicked row;
    ''' every list reload leaves it at the last row and so clears the selection.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Without a row clicked since the last rebuild, dstbh holds the last row's number from the
        ' rebuild loop, so the update is refused.
        If dangqianxuandingzhuangtai = False Then MsgBox("请先指定要修改的内容", , "提示") : Exit Sub
        mingcijieshineirong = mcjsshitineirongTextBox.Text
        mingcijieshicankaodaan = cankaodaanTextBox.Text

        datas.Open()
        ' 编号 and 题号 are written back unchanged from the clicked row; only the content and the
        ' answer, bound positionally, take the new box values.
        datacmd.CommandText = "update mingcijieshiguanlitiku set 编号='" & dstbh & "',题号='" & dsth & "',试题内容=?,参考答案=? where 编号='" & dstbh & "'"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("?", mingcijieshineirong)
        datacmd.Parameters.AddWithValue("?", mingcijieshicankaodaan)
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()

        ' An update leaves the row count unchanged, so only this table is reloaded; the bank total
        ' is not recomputed.
        databiaoge.Clear()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        mingcijieshizhs = databiaoge.Rows.Count
        shitishuliangLabel.Text = "试题数量:" & mingcijieshizhs & "题"

        '添加完清空
        mcjsshitineirongTextBox.Text = ""
        cankaodaanTextBox.Text = ""
        mingcijieshicankaodaan = ""
        mingcijieshineirong = ""


        '试题列表框清空重新加载
        mingcijieshiListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        For a1 = 0 To mingcijieshizhs - 1 Step 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            mingcijieshineirong = databiaoge.Rows(a1).Item(2)
            mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3)
            mingcijieshiListView.Items.Add(dstbh)
            mingcijieshiListView.Items(a1).SubItems.Add(dsth)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshineirong)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshicankaodaan)
        Next
        ' The connection stays open through the list rebuild and is closed only here.
        datas.Close()

    End Sub

    ''' <summary>
    ''' Delete handler: it removes the selected row after confirmation, renumbers the rest to 1..n,
    ''' rebuilds the list and recomputes the bank total.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim tips As MsgBoxResult
        If dangqianxuandingzhuangtai = False Then
            MsgBox("请先指定要删除的内容", , "提示")
            Return
        End If
        ' Only Yes deletes; No and Cancel leave everything untouched.
        tips = MsgBox("你确定要删除指定内容吗?", MsgBoxStyle.YesNoCancel, "提示")
        If tips = MsgBoxResult.Yes Then '是
            '删除当前记录
            datas.Open()
            ' The 编号 is taken from the selected data row.
            datacmd.CommandText = "delete from mingcijieshiguanlitiku where 编号='" & databiaoge.Rows(dangqianxuandinghang).Item(0) & "' "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()

            '删除当前记录后重新记录题库总数
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            mingcijieshizhs = databiaoge.Rows.Count
            '标签题号号自动排序
            For dangqianhang = 0 To mingcijieshizhs - 1 Step 1
                dstbh = databiaoge.Rows(dangqianhang).Item(0)
                datacmd.CommandText = "update mingcijieshiguanlitiku set 编号='" & dangqianhang + 1 & "' where 编号='" & dstbh & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                ' Fill without a Clear appends the re-queried rows after the originals, so
                ' Rows(dangqianhang) still reads the values loaded before the loop.
                dataada.Fill(databiaoge)
                mingcijieshizhs = databiaoge.Rows.Count
                dsth = databiaoge.Rows(dangqianhang).Item(1)
                datacmd.CommandText = "update mingcijieshiguanlitiku set 题号='" & dangqianhang + 1 & "' where 题号='" & dsth & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                dataada.Fill(databiaoge)
                mingcijieshizhs = databiaoge.Rows.Count
            Next
            ' Clearing here drops the rows appended inside the loop, so the final fill leaves
            ' exactly one copy of each renumbered row.
            databiaoge.Clear()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            dataada.SelectCommand = datacmd
            dataada.Fill(databiaoge)
            mingcijieshizhs = databiaoge.Rows.Count
            shitishuliangLabel.Text = "试题数量:" & mingcijieshizhs & "题"

            mingcijieshiListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            For a1 = 0 To mingcijieshizhs - 1 Step 1
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                mingcijieshineirong = databiaoge.Rows(a1).Item(2)
                mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3)
                mingcijieshiListView.Items.Add(dstbh)
                mingcijieshiListView.Items(a1).SubItems.Add(dsth)
                mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshineirong)
                mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshicankaodaan)
            Next
            datas.Close()

            '限制显示最后一题
            If mingcijieshizhs > 0 Then
                mingcijieshiListView.EnsureVisible(mingcijieshizhs - 1)
            End If

            '更新总题库显示题库内容
            datas.Open()
            ' The other four tables are counted again so the total reflects the smaller count of
            ' this table.
            datacmd.CommandText = "select * from panduanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            panduanshitizhs = tikuzhongliangbiaoge.Rows.Count  '判断题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '单选题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '多选题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count  '问答题目事表中记录条数
            datas.Close()

            ' mingcijieshizhs already holds the post-delete count, so the total drops by one
            ' compared with before.
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"

        End If
    End Sub

    ''' <summary>
    ''' Clear-all handler: it empties this table after a confirmation and then recomputes the bank
    ''' total.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' With nothing loaded there is nothing to remove, so the user is told and no prompt is
        ' shown.
        If databiaoge.Rows.Count = 0 Then
            MsgBox("没有任何名词解释试题数据", , "友情提示")
            Return
        End If

        Dim tips As MsgBoxResult
        tips = MsgBox("您确定要全部删除题库的内容吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示")
        If tips = MsgBoxResult.Yes Then

            datas.Open()
            datacmd.CommandText = "DELETE * from mingcijieshiguanlitiku "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd



            ' databiaoge is reset and filled by running datacmd, which still holds the DELETE
            ' text, and the label shows the row count that call leaves.
            databiaoge.Reset()
            dataada.Fill(databiaoge)
            shitishuliangLabel.Text = "试题数量:" & databiaoge.Rows.Count & "题"
            datas.Close()
            mingcijieshiListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            ' The count is forced to 0 so the list, Button8 and the total below treat this table
            ' as empty.
            mingcijieshizhs = 0
            MsgBox("删除完毕", , "结果提示")

            '有用请注意
            '显示更新后的总题库
            datas.Open()
            datacmd.CommandText = "select * from panduanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            panduanshitizhs = tikuzhongliangbiaoge.Rows.Count  '判断题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '单选题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '多选题目事表中记录条数
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count  '问答题目事表中记录条数
            datas.Close()

            ' This total uses the forced zero for this table plus the fresh counts of the other
            ' four.
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"

        End If
    End Sub


    ''' <summary>
    ''' The focused item's index is the DataTable row index, because every rebuild adds items in row
    ''' order. The row's values go into the shared variables that Button4 (dstbh, dsth) and Button5
    ''' (dangqianxuandinghang) read, and into the boxes for editing.
    ''' </summary>
    Private Sub mingcijieshiListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mingcijieshiListView.Click

        dangqianxuandinghang = mingcijieshiListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        mingcijieshineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        mingcijieshicankaodaan = databiaoge.Rows(dangqianxuandinghang).Item(3)
        mcjsshitineirongTextBox.Text = mingcijieshineirong
        cankaodaanTextBox.Text = mingcijieshicankaodaan

    End Sub

    ''' <summary>
    ''' Double-click does the same as a single click: it selects the row and fills both boxes.
    ''' </summary>
    Private Sub mingcijieshiListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mingcijieshiListView.DoubleClick
        dangqianxuandinghang = mingcijieshiListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        mingcijieshineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        mingcijieshicankaodaan = databiaoge.Rows(dangqianxuandinghang).Item(3)
        mcjsshitineirongTextBox.Text = mingcijieshineirong
        cankaodaanTextBox.Text = mingcijieshicankaodaan
    End Sub

    ''' <summary>
    ''' Load handler, also called directly by the add handler's duplicate path. It rebuilds the
    ''' connection string, reloads this table into the list and computes the bank total.
    ''' </summary>
    Private Sub mingcijieshiguanlitiku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' CurDir() is the process working directory, so tiku.mdb is looked up there rather than
        ' next to the executable.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset rather than Clear, because repeated calls reuse databiaoge and Reset also drops
        ' its columns before the refill.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        mingcijieshizhs = databiaoge.Rows.Count '试题总数
        datas.Close()

        shitishuliangLabel.Text = "试题数量:" & mingcijieshizhs & "题"
        ' With no rows, the list is left empty and only the totals below are computed.
        mingcijieshiListView.Items.Clear()
        dangqianxuandingzhuangtai = False

        '试题表加载到列表框
        For a1 = 0 To mingcijieshizhs - 1 Step 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            mingcijieshineirong = databiaoge.Rows(a1).Item(2)
            mingcijieshicankaodaan = databiaoge.Rows(a1).Item(3)
            mingcijieshiListView.Items.Add(dstbh)
            mingcijieshiListView.Items(a1).SubItems.Add(dsth)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshineirong)
            mingcijieshiListView.Items(a1).SubItems.Add(mingcijieshicankaodaan)
        Next
        ' The connection was already closed above; closing a closed OleDbConnection has no effect.
        datas.Close()

        '限制显示最后一题
        If mingcijieshizhs > 0 Then mingcijieshiListView.EnsureVisible(mingcijieshizhs - 1)

        ' Each of the four other tables is counted with its own open and close, filling the shared
        ' tikuzhongliangbiaoge after a Reset.
        datas.Open()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        panduanshitizhs = tikuzhongliangbiaoge.Rows.Count  '判断题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '单选题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count  '多选题目事表中记录条数
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count  '问答题目事表中记录条数
        datas.Close()
        ' Only this form's label is set here; callers that need the main form updated copy the
        ' text themselves.
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"


    End Sub



    ''' <summary>
    ''' Closes this management form only.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Scrolls to the first item, guarded so an empty list is left alone.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If mingcijieshiListView.Items.Count > 0 Then
            mingcijieshiListView.EnsureVisible(0)
        End If
    End Sub

    ''' <summary>
    ''' mingcijieshizhs matches the list length after every rebuild, so count-1 is the last item.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If mingcijieshizhs > 0 Then
            mingcijieshiListView.EnsureVisible(mingcijieshizhs - 1)
        End If
    End Sub
End Class
