''' <summary>
''' Maintains the true/false question table panduanguanlitiku in the Access file tiku.mdb, using one
''' shared connection, command, adapter and data table that every database handler reuses. The add,
''' edit and delete handlers run their SQL, refill databiaoge with every row and rebuild the list
''' view from it in row order. The add and delete handlers also recount the four other question
''' tables to refresh the grand total here and on Form1. Because list positions equal databiaoge row
''' positions, a click records the index and the edit, delete and double-click handlers read the
''' same index back. The answer text moves from the radio buttons or a loaded row through
''' panduanshitidaan into the insert and update commands.
''' </summary>
Public Class panduanguanliku

    ''' <summary>
    ''' Opens tiku.mdb from the process's current directory (CurDir), not necessarily the
    ''' executable's folder. It loads every true/false row into databiaoge, fills the list and
    ''' computes the bank total. Button1's duplicate branch also calls it to redraw everything.
    ''' </summary>
    Private Sub panduanguanliku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " + CurDir() + "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset removes columns as well as rows, so the table takes its schema from whichever
        ' query fills it next.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        ' panduanshitizhs bounds every later loop over databiaoge and drives the next number; e.g.
        ' 12 rows mean the next insert gets 编号 13.
        panduanshitizhs = databiaoge.Rows.Count
        datas.Close()
        shitishuliangLabel.Text = "试题数量:" & panduanshitizhs & "题"

        '///////////////////////////////////////////
        '读取所有判断试题内容,显示到listview
        panduanListView.Items.Clear()
        ' Clearing the list invalidates any recorded row index, so the selection flag is dropped
        ' until a row is clicked again.
        dangqianxuandingzhuangtai = False
        For a1 = 0 To panduanshitizhs - 1
            ' Columns are read by position, 0 to 3, and shown in that order as the item text and
            ' its three subitems.
            dstbh = databiaoge.Rows(a1)(0)
            dsth = databiaoge.Rows(a1)(1)
            panduanshitineirong = databiaoge.Rows(a1)(2)
            panduanshitidaan = databiaoge.Rows(a1)(3)
            ' Items are added in row order, so item index a1 equals row index a1 in databiaoge,
            ' which the click handlers rely on.
            panduanListView.Items.Add(dstbh)
            panduanListView.Items(a1).subitems.add(dsth)
            panduanListView.Items(a1).subitems.add(panduanshitineirong)
            panduanListView.Items(a1).subitems.add(panduanshitidaan)
        Next a1
        datas.Close()
        ' An empty bank has no last row to show.
        If panduanshitizhs > 0 Then panduanListView.EnsureVisible(panduanshitizhs - 1)
        '////////////////加载其他所有试题数量
        datas.Open()

        ' Each of the other four tables is loaded into tikuzhongliangbiaoge only to count its
        ' rows. The Reset before each Fill keeps one table's columns from mixing into the next.
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        ' Worked example: 10 true/false, 20 single-choice, 5 multiple-choice, 3 term and 2 essay
        ' rows give a total of 40.
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        '//////////////////

    End Sub
    ''' <summary>
    ''' Adds the question in the text box; content and a checked answer are required. Text equal to
    ''' an existing row's content prompts the user: only Yes inserts it anyway, while No or Cancel
    ''' abandon the add.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If panduanshitineirongTextBox.Text = "" Then MsgBox("判断题试题内容为空", MsgBoxStyle.OkOnly, "提示") : Exit Sub
        If RadioButton1.Checked = False And RadioButton2.Checked = False Then MsgBox("判断题试题答案没有设定", MsgBoxStyle.OkOnly, "提示") : Exit Sub

        ' Compares against column 2 of each loaded row, and the first match decides the whole
        ' outcome.
        For a1 = 0 To panduanshitizhs - 1
            panduanshitineirong = databiaoge.Rows(a1)(2)
            If panduanshitineirongTextBox.Text = panduanshitineirong Then
                Dim xuanze As MsgBoxResult
                xuanze = MsgBox("当前试题内容在试题库中已经存在", MsgBoxStyle.YesNoCancel, "添加提示")
                If xuanze = MsgBoxResult.Yes Then

                    ' A duplicate still gets the next number after the current count, e.g. 7
                    ' existing rows give 编号 and 题号 8.
                    dstbh = panduanshitizhs + 1
                    dsth = panduanshitizhs + 1
                    panduanshitineirong = panduanshitineirongTextBox.Text
                    '数据下矿
                    datas.Open()
                    datacmd.Parameters.Clear()
                    ' 编号 and 题号 are concatenated as quoted text, while content and answer go
                    ' through OleDb positional parameters. These bind in the order they are added,
                    ' not by the "?" name, so the content must be added before the answer.
                    datacmd.CommandText = "insert into panduanguanlitiku(编号,题号,试题内容,试题答案)" & _
                          " values('" & dstbh & "','" & dsth & "',?,?)"
                    datacmd.Parameters.AddWithValue("?", panduanshitineirong)
                    ' If(x, "") passes an empty string when no answer has been stored yet, rather
                    ' than Nothing.
                    datacmd.Parameters.AddWithValue("?", If(panduanshitidaan, ""))
                    datacmd.Connection = datas
                    datacmd.ExecuteNonQuery()
                    ' Clearing the parameters lets the following select, which has no
                    ' placeholders, run on the same shared command.
                    datacmd.Parameters.Clear()
                    databiaoge.Clear()
                    datacmd.CommandText = "select * from panduanguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    panduanshitizhs = databiaoge.Rows.Count
                    '读取数据到表格
                    databiaoge.Reset()
                    datacmd.CommandText = "select * from panduanguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    panduanshitizhs = databiaoge.Rows.Count
                    shitishuliangLabel.Text = "试题数量:" & panduanshitizhs & "题"
                    datas.Close()

                    ' Clearing the editor and answer state keeps stale values out of the next add.
                    ' The Load call then rebuilds the list and totals, and its new total is copied
                    ' to Form1.
                    panduanshitineirongTextBox.Text = ""
                    panduanshitidaan = ""
                    panduanshitineirong = ""
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    panduanguanliku_Load(sender, e)
                    Form1.tikuzhongliangLabel.Text = tikuzhongliangLabel.Text
                    Exit Sub

                Else
                    Exit Sub
                End If


            End If
        Next a1
        ' Non-duplicate path uses the same numbering rule: 编号 and 题号 both equal count plus one.
        dstbh = panduanshitizhs + 1
        dsth = panduanshitizhs + 1
        panduanshitineirong = panduanshitineirongTextBox.Text
        '数据下矿
        datas.Open()
        datacmd.Parameters.Clear()
        datacmd.CommandText = "insert into panduanguanlitiku(编号,题号,试题内容,试题答案)" & _
              " values('" & dstbh & "','" & dsth & "',?,?)"
        datacmd.Parameters.AddWithValue("?", panduanshitineirong)
        datacmd.Parameters.AddWithValue("?", If(panduanshitidaan, ""))
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        databiaoge.Reset()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        panduanshitizhs = databiaoge.Rows.Count
        shitishuliangLabel.Text = "试题数量:" & panduanshitizhs & "题"
        ' Same list rebuild as on load; the selection flag is dropped because old indices may no
        ' longer line up.
        panduanListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        '读取所有判断试题内容,显示到listview

        For a1 = 0 To panduanshitizhs - 1
            dstbh = databiaoge.Rows(a1)(0)
            dsth = databiaoge.Rows(a1)(1)
            panduanshitineirong = databiaoge.Rows(a1)(2)
            panduanshitidaan = databiaoge.Rows(a1)(3)
            panduanListView.Items.Add(dstbh)
            panduanListView.Items(a1).subitems.add(dsth)
            panduanListView.Items(a1).subitems.add(panduanshitineirong)
            panduanListView.Items(a1).subitems.add(panduanshitidaan)
        Next a1
        datas.Close()
        ' The insert has just succeeded, so the count is at least one and the last list item
        ' exists.
        panduanListView.EnsureVisible(panduanshitizhs - 1)
        panduanshitineirongTextBox.Text = ""
        ' Resets only the caption. panduanshitidaan still holds the answer of the last row read by
        ' the loop above.
        shitidaanLabel.Text = "试题答案:"
        RadioButton1.Checked = False
        RadioButton2.Checked = False


        '//计算每题总量//////////////
        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()

        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count
        datas.Close()
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
    End Sub

    ''' <summary>
    ''' Clears only the editor controls; the stored answer variable and the row selection are left
    ''' unchanged.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        panduanshitineirongTextBox.Text = ""
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        shitidaanLabel.Text = "试题答案:"

    End Sub

    ''' <summary>
    ''' Saves the editor's content and the stored answer into the selected row. Its 编号 and 题号 are
    ''' read from databiaoge and written back unchanged, so only content and answer change.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The where clause matches the 编号 of the row chosen with a click or double-click. Every list
        ' refresh clears the choice, so an edit needs a row chosen again.
        If dangqianxuandingzhuangtai = False Then MsgBox("请先指定要修改的内容", , "提示") : Exit Sub
        dstbh = databiaoge.Rows(dangqianxuandinghang)(0)
        dsth = databiaoge.Rows(dangqianxuandinghang)(1)
        ' The answer comes from panduanshitidaan, set by a radio click or by the double-click that
        ' loaded the row, not from the radio buttons directly.
        panduanshitineirong = panduanshitineirongTextBox.Text

        datas.Open()
        datacmd.Parameters.Clear()
        datacmd.CommandText = "update panduanguanlitiku set 编号='" & dstbh & _
               "',题号='" & dsth & "',试题内容=?" & _
               ",试题答案=?" & _
               " where 编号='" & dstbh & "'"
        datacmd.Parameters.AddWithValue("?", panduanshitineirong)
        datacmd.Parameters.AddWithValue("?", If(panduanshitidaan, ""))
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()

        ' Clear keeps the columns and empties the rows, so the refill reuses the existing schema;
        ' the connection is still open from the update.
        databiaoge.Clear()
        datacmd.CommandText = "select * from panduanguanlitiku"
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        panduanshitizhs = databiaoge.Rows.Count
        shitishuliangLabel.Text = "试题数量:" & panduanshitizhs & "题"
        '/读取数据到listview/////////////////////////////////
        panduanListView.Items.Clear()
        dangqianxuandingzhuangtai = False
        For a1 = 0 To panduanshitizhs - 1
            dstbh = databiaoge.Rows(a1)(0)
            dsth = databiaoge.Rows(a1)(1)
            panduanshitineirong = databiaoge.Rows(a1)(2)
            panduanshitidaan = databiaoge.Rows(a1)(3)
            panduanListView.Items.Add(dstbh)
            panduanListView.Items(a1).subitems.add(dsth)
            panduanListView.Items(a1).subitems.add(panduanshitineirong)
            panduanListView.Items(a1).subitems.add(panduanshitidaan)
        Next a1
        datas.Close()
        ' Scrolls back to the index selected before the refresh; an update does not change the row
        ' count, so that index still exists.
        panduanListView.EnsureVisible(dangqianxuandinghang)
    End Sub

    ''' <summary>
    ''' After a Yes, deletes the selected row and renumbers the rest so 编号 and 题号 run from 1 to n
    ''' again. It then reloads the list and refreshes the totals.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If dangqianxuandingzhuangtai = False Then
            MsgBox("请先指定要删除的内容", MsgBoxStyle.OkOnly, "提示")
            Exit Sub
        End If

        Dim xuanze As MsgBoxResult
        xuanze = MsgBox("你确定要删除指定内容吗?", MsgBoxStyle.YesNoCancel, "提示")
        If xuanze = MsgBoxResult.Yes Then
            datas.Open()
            ' The row is deleted by the 编号 of the selected data row.
            datacmd.CommandText = "delete from panduanguanlitiku where 编号='" & databiaoge.Rows(dangqianxuandinghang)(0) & "' "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()

            datacmd.CommandText = "select * from panduanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            panduanshitizhs = databiaoge.Rows.Count
            ' Renumbering trace: with 编号 1, 2, 3 and 2 deleted, 1 and 3 remain. Index 0 sets 1 to
            ' 1 and index 1 sets 3 to 2. 题号 is then updated the same way, matched by its own old
            ' value.
            For dangqianhang = 0 To panduanshitizhs - 1
                dstbh = databiaoge.Rows(dangqianhang)(0)
                ' The where clause matches the old 编号 as quoted text, the same form in which the
                ' insert stored it.
                datacmd.CommandText = "update panduanguanlitiku set 编号='" & (dangqianhang + 1) & "' where 编号='" & dstbh & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                dataada.Fill(databiaoge)
                panduanshitizhs = databiaoge.Rows.Count

                dsth = databiaoge.Rows(dangqianhang)(1)
                datacmd.CommandText = "update panduanguanlitiku set 题号='" & (dangqianhang + 1) & "' where 题号='" & dsth & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                dataada.Fill(databiaoge)
                panduanshitizhs = databiaoge.Rows.Count
            Next dangqianhang
            ' A fresh select after renumbering loads the new numbers for the list.
            databiaoge.Clear()
            datacmd.CommandText = "select * from panduanguanlitiku"
            dataada.SelectCommand = datacmd
            dataada.Fill(databiaoge)
            panduanshitizhs = databiaoge.Rows.Count
            shitishuliangLabel.Text = "试题数量:" & panduanshitizhs & "题"
            '/读取数据到listview/////////////////////////////////
            panduanListView.Items.Clear()
            ' The deleted row's index no longer points at it, so a row must be chosen again.
            dangqianxuandingzhuangtai = False
            For a1 = 0 To panduanshitizhs - 1
                dstbh = databiaoge.Rows(a1)(0)
                dsth = databiaoge.Rows(a1)(1)
                panduanshitineirong = databiaoge.Rows(a1)(2)
                panduanshitidaan = databiaoge.Rows(a1)(3)
                panduanListView.Items.Add(dstbh)
                panduanListView.Items(a1).subitems.add(dsth)
                panduanListView.Items(a1).subitems.add(panduanshitineirong)
                panduanListView.Items(a1).subitems.add(panduanshitidaan)
            Next a1
            datas.Close()

            '//计算每题总量//////////////
            datas.Open()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        End If

    End Sub

    ''' <summary>
    ''' Empties the whole true/false table after confirmation. The guard checks databiaoge's row
    ''' count, so an empty bank is reported without asking.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If databiaoge.Rows.Count = 0 Then MsgBox("没有任何判断试题数据", MsgBoxStyle.OkOnly, "友情提示") : Exit Sub
        Dim xuanze As MsgBoxResult
        xuanze = MsgBox("您确定要全部删除判断试题题库的内容吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示")
        If xuanze = MsgBoxResult.Yes Then
            datas.Open()
            ' The DELETE text runs through the adapter's Fill, which executes the command. It
            ' returns no rows, so databiaoge is left empty and the label shows 0.
            datacmd.CommandText = "DELETE * from panduanguanlitiku "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Reset()
            dataada.Fill(databiaoge)
            shitishuliangLabel.Text = "试题数量:" & databiaoge.Rows.Count & "题"
            datas.Close()
            panduanListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            ' The count is set to zero directly, so the total below adds 0 for this table.
            panduanshitizhs = 0
            MsgBox("删除完毕", MsgBoxStyle.OkOnly, "结果提示")

            '///////////////////////////////////
            datas.Open()

            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            danxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()

            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count
            datas.Close()
            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        End If

    End Sub

    ''' <summary>
    ''' The radio's caption text, not a fixed value, becomes the stored answer. The double-click
    ''' handler compares stored answers with "正确" and "错误", so a loaded row checks a radio only when
    ''' its answer matches one of those.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If RadioButton1.Checked = True Then
            panduanshitidaan = RadioButton1.Text
            shitidaanLabel.Text = "试题答案:" & panduanshitidaan
        End If
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If RadioButton2.Checked = True Then
            panduanshitidaan = RadioButton2.Text
            shitidaanLabel.Text = "试题答案:" & panduanshitidaan
        End If

    End Sub

    Private Sub panduanListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles panduanListView.Click
        ' FocusedItem's index is used directly as the databiaoge row index, which holds because
        ' the list is built in row order.
        dangqianxuandinghang = panduanListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
    End Sub

    ''' <summary>
    ''' Loads the focused row into the editor and marks it selected, so Button4 can save changes to
    ''' it.
    ''' </summary>
    Private Sub panduanListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles panduanListView.DoubleClick
        dangqianxuandinghang = panduanListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True


        dstbh = databiaoge.Rows(dangqianxuandinghang)(0)
        dsth = databiaoge.Rows(dangqianxuandinghang)(1)
        panduanshitineirong = databiaoge.Rows(dangqianxuandinghang)(2)
        panduanshitidaan = databiaoge.Rows(dangqianxuandinghang)(3)
        panduanshitineirongTextBox.Text = panduanshitineirong
        ' An answer matching neither text checks no radio, and the radios keep whatever state they
        ' had.
        If panduanshitidaan = "正确" Then RadioButton1.Checked = True
        If panduanshitidaan = "错误" Then RadioButton2.Checked = True
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Guards against an empty list, where index 0 has no item to show.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If panduanshitizhs > 0 Then panduanListView.EnsureVisible(0)
    End Sub

    ''' <summary>
    ''' The last index is count minus one; with 25 rows that is item 24.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If panduanshitizhs > 0 Then panduanListView.EnsureVisible(panduanshitizhs - 1)
    End Sub
End Class
