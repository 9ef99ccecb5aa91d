' Manages the recorded wrong answers for three question types (judgment, single-choice and
' multi-choice), each kept in its own table of the database file tiku.mdb. Load shows the judgment
' table first. The combo box switches type: it rebuilds the list headers, then refills the form's
' DataTable and ListView from the matching table. A list click or double-click records a row
' index. The delete-selected button turns that index into a 编号 value, deletes the record and
' renumbers the rest to 1..n, while delete-all empties the current type's table. All handlers
' share one connection, command and adapter, and rely on DataTable rows staying in ListView item
' order.
Option Explicit On
Public Class cuotimoshishujuguanli
    ''' <summary>
    ''' Holds the rows of whichever wrong-answer table is currently shown. Its row order matches the
    ''' ListView item order, which the click handlers and the delete-selected button rely on when
    ''' they turn a list index into a row or a 编号.
    ''' </summary>
    Dim cuotiguanlishujujilu As New DataTable
    ''' <summary>
    ''' Opens the database and shows the judgment wrong-answer table by default, filling the count
    ''' label and the list. On an empty table it closes the connection and stops after showing a
    ''' count of 0.
    ''' </summary>
    Private Sub cuotimoshishujuguanli_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The file path is built from the process's current directory, so the database is found
        ' relative to where the program was started, through the ACE OLEDB 12.0 provider.
        datas.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;" & "data source= " & CurDir() & "\tiku.mdb")

        datas.Open()
        ' Sorting by 编号 keeps table row order equal to the numbering, which the delete-selected
        ' logic assumes: list index i holds 编号 i+1.
        datacmd.CommandText = "select * from panduanticuotijilu order by 编号 ASC"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops columns as well as rows, so the fill below rebuilds the schema from this
        ' query alone.
        cuotiguanlishujujilu.Reset()
        dataada.Fill(cuotiguanlishujujilu)

        ' cuotijiluzhs is also the loop bound below and the base for the EnsureVisible index.
        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
        cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
        ' The early return keeps EnsureVisible below from being called with index -1 on an empty
        ' table.
        If cuotijiluzhs = 0 Then
            datas.Close()
            Return
        End If

        Dim zh As Integer = 0
        ' Builds one ListView item per row. Column 0 (编号) becomes the item text and columns 1 to 5
        ' become subitems, giving the six judgment-table fields. Items(zh) is the item just added
        ' only while the list held no items before the loop.
        For zh = 0 To cuotijiluzhs - 1
            cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0)
            cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1)
            cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2)
            cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(3)
            cuotizhengquedaan = cuotiguanlishujujilu.Rows(zh).Item(4)
            cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(5)

            cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
            cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
            cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
            cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
            cuotiguanliListView.Items(zh).SubItems.Add(cuotizhengquedaan) '添加正确答案
            cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
        Next
        datas.Close()
        ' Marks judgment questions as the current type, which both delete buttons test; this line
        ' is reached only after a non-empty load.
        xuandingcuotiliexing = "判断试题"
        ' Scrolls so the last row, the highest 编号, is visible.
        cuotiguanliListView.EnsureVisible(cuotijiluzhs - 1)  '最后一个
    End Sub

    ''' <summary>
    ''' Deletes every record of the current type's table after a Yes answer; No and Cancel both
    ''' leave the data untouched. Each of the three If blocks tests a different type string, so at
    ''' most one of them runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click '删除全部

        If xuandingcuotiliexing = "判断试题" Then
            ' The emptiness check uses the rows last loaded into the form's table, not a fresh
            ' count from the database.
            If cuotiguanlishujujilu.Rows.Count = 0 Then
                MsgBox("判断试题错题没有记录", , "结果提示")
            Else
                If MsgBox("您确定要删除全部判断试题错题的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
                    databiaoge.Reset()
                    ' The DELETE is executed through the adapter's Fill, which runs whatever text
                    ' the command holds.
                    datacmd.CommandText = "DELETE * from panduanticuotijilu"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Reset()
                    ' The DELETE returns no result set, and the table was just Reset, so it ends
                    ' with no rows and the label below shows 0.
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotishuliangLabel.Text = "错题数量:" & cuotiguanlishujujilu.Rows.Count & "题" '显示错题号
                    datas.Close()
                    cuotiguanliListView.Items.Clear()
                    ' Sets the shared record total to match the now empty table and list.
                    cuotijiluzhs = 0 '错题记录总数
                    MsgBox("删除完毕", , "结果提示")
                End If
            End If
        End If

        ' Same steps as the judgment branch, run against the single-choice table
        ' danxuanticuotijilu.
        If xuandingcuotiliexing = "单选试题" Then
            If cuotiguanlishujujilu.Rows.Count = 0 Then
                MsgBox("单选试题错题没有记录", , "结果提示")
            Else
                If MsgBox("您确定要删除全部单选试题错题的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
                    databiaoge.Reset()
                    datacmd.CommandText = "DELETE * from danxuanticuotijilu" '单选题表
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Reset()
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotishuliangLabel.Text = "错题数量:" & cuotiguanlishujujilu.Rows.Count & "题" '显示错题号
                    datas.Close()
                    cuotiguanliListView.Items.Clear()
                    cuotijiluzhs = 0 '错题记录总数
                    MsgBox("删除完毕", , "结果提示")
                End If
            End If
        End If

        ' Same steps again, run against the multi-choice table duoxiangxuanzhenticuotijilu.
        If xuandingcuotiliexing = "多选试题" Then
            If cuotiguanlishujujilu.Rows.Count = 0 Then
                MsgBox("多选试题错题没有记录", , "结果提示")
            Else
                If MsgBox("您确定要删除全部多选试题错题的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
                    databiaoge.Reset()
                    datacmd.CommandText = "DELETE * from duoxiangxuanzhenticuotijilu"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Reset()
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotishuliangLabel.Text = "错题数量:" & cuotiguanlishujujilu.Rows.Count & "题" '显示错题号
                    datas.Close()
                    cuotiguanliListView.Items.Clear()
                    cuotijiluzhs = 0 '错题记录总数
                    MsgBox("删除完毕", , "结果提示")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Deletes the one record picked in the list, then renumbers that table's remaining rows to
    ''' 1..n and rebuilds the list. It needs a prior click or double-click on an item. After a
    ''' confirmed delete it clears the selection flag, so a second press asks for a new choice.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click '删除指定

        If xuandingcuotiliexing = "判断试题" Then
            ' The type label is refreshed before the selection check, so it updates even when
            ' nothing is deleted.
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            ' dangqianxuandingzhuangtai and dangqianxuandinghang are set only by the list click
            ' and double-click handlers; a delete or a change of type clears the selection.
            If dangqianxuandingzhuangtai = False Then
                MsgBox("请先指定要删除的内容", , "提示")
            Else
                If MsgBox("你确定要删除判断试题指定内容吗?", MsgBoxStyle.YesNoCancel, "提示") = MsgBoxResult.Yes Then '删除当前行的
                    datas.Open()
                    ' Maps the list position to the record key, valid while numbering is
                    ' contiguous from 1. Example: with records 1,2,3,4 and the third item chosen,
                    ' dangqianxuandinghang is 2 and this deletes 编号=3.
                    datacmd.CommandText = ("delete from panduanticuotijilu where 编号=" & dangqianxuandinghang + 1 & "") '删除指定行
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    ' ExecuteNonQuery runs on the connection opened just above.
                    datacmd.ExecuteNonQuery()

                    ' Reloads the remaining records in 编号 order so they are renumbered in that
                    ' order.
                    datacmd.CommandText = "select * from panduanticuotijilu order by 编号 ASC"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Clear()
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    ' Renumbers each remaining row to its position plus one. With unique values in
                    ' ascending order, the target number is never held by another row. Continuing
                    ' the example, rows 1,2,4 become 1,2,3, and only the last update changes
                    ' anything: 4 becomes 3, the number freed by the delete.
                    For dangqianhang = 0 To cuotijiluzhs - 1

                        ' dstbh is the row's old 编号; the in-memory rows keep their old values
                        ' throughout, so each iteration reads the key still stored in the database
                        ' for that row.
                        dstbh = cuotiguanlishujujilu.Rows(dangqianhang).Item(0) '编号

                        datacmd.CommandText = ("update panduanticuotijilu set 编号='" & (dangqianhang + 1) & "' where 编号=" & dstbh & "")
                        datacmd.Connection = datas
                        dataada.SelectCommand = datacmd
                        datacmd.ExecuteNonQuery()

                        ' dataada.SelectCommand is the same datacmd object, so this Fill runs the
                        ' update text again, which changes nothing further. It returns no rows, so
                        ' the in-memory table and the loop bound stay as loaded.
                        dataada.Fill(cuotiguanlishujujilu)
                        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量

                    Next
                    ' Clear keeps the schema, which still fits because the reload reads the same
                    ' table; the refill brings in the new numbers.
                    cuotiguanlishujujilu.Clear()
                    datacmd.CommandText = "select * from panduanticuotijilu order by 编号 ASC"
                    dataada.SelectCommand = datacmd
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
                    ' Rebuilds the list from the renumbered rows so item indexes again equal row
                    ' indexes.
                    cuotiguanliListView.Items.Clear() '清空ListView

                    Dim zh As Integer = 0
                    For zh = 0 To cuotijiluzhs - 1
                        cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0)
                        cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1)
                        cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2)
                        cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(3)
                        cuotizhengquedaan = cuotiguanlishujujilu.Rows(zh).Item(4)
                        cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(5)

                        cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotizhengquedaan) '添加正确答案
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
                    Next
                    datas.Close()
                    ' Clearing the flag forces a new click before another delete, since the old
                    ' index may now point at a different record or past the end.
                    dangqianxuandingzhuangtai = False
                End If
            End If
        End If

        ' Same delete-and-renumber steps against danxuanticuotijilu. The rebuilt list has ten
        ' fields per item, matching that table's columns 0 to 9.
        If xuandingcuotiliexing = "单选试题" Then
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            If dangqianxuandingzhuangtai = False Then
                MsgBox("请先指定要删除的内容", , "提示")
            Else
                If MsgBox("你确定要删除单选试题指定内容吗?", MsgBoxStyle.YesNoCancel, "提示") = MsgBoxResult.Yes Then '删除当前行的
                    datas.Open()
                    datacmd.CommandText = ("delete from danxuanticuotijilu where 编号=" & dangqianxuandinghang + 1 & "") '删除指定行
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    datacmd.ExecuteNonQuery()

                    datacmd.CommandText = "select * from danxuanticuotijilu order by 编号 ASC"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Clear()
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    For dangqianhang = 0 To cuotijiluzhs - 1

                        dstbh = cuotiguanlishujujilu.Rows(dangqianhang).Item(0) '编号

                        datacmd.CommandText = ("update danxuanticuotijilu set 编号='" & (dangqianhang + 1) & "'where 编号=" & dstbh & "")
                        datacmd.Connection = datas
                        dataada.SelectCommand = datacmd
                        datacmd.ExecuteNonQuery()

                        dataada.Fill(cuotiguanlishujujilu)
                        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量

                    Next
                    cuotiguanlishujujilu.Clear()
                    datacmd.CommandText = "select * from danxuanticuotijilu order by 编号 ASC"
                    dataada.SelectCommand = datacmd
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
                    cuotiguanliListView.Items.Clear() '清空ListView

                    Dim zh As Integer = 0
                    For zh = 0 To cuotijiluzhs - 1
                        cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0) '编号
                        cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1) '题号
                        cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2) '试题内容
                        ' Columns 3 to 6 hold the four options, so the answer result and correct
                        ' answer sit at 7 and 8 rather than the judgment table's 3 and 4.
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(zh).Item(3) '目视技巧选项1
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(zh).Item(4) '目视技巧选项2
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(zh).Item(5) '目视技巧选项3
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(zh).Item(6) '目视技巧选项4
                        cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(7) '答题结果
                        cuotizhengquedaan = cuotiguanlishujujilu.Rows(zh).Item(8) '正确答案
                        cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(9) '记录时间
                        cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx1) '添加选项1
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx2) '添加选项2
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx3) '添加选项3
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx4) '添加选项4
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotizhengquedaan) '添加正确答案
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
                    Next
                    datas.Close()
                    dangqianxuandingzhuangtai = False
                End If
            End If
        End If

        ' Same steps against duoxiangxuanzhenticuotijilu, whose rows have thirteen fields.
        If xuandingcuotiliexing = "多选试题" Then
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            If dangqianxuandingzhuangtai = False Then
                MsgBox("请先指定要删除的内容", , "提示")
            Else
                If MsgBox("你确定要删除多选试题指定内容吗?", MsgBoxStyle.YesNoCancel, "提示") = MsgBoxResult.Yes Then '删除当前行的
                    datas.Open()
                    datacmd.CommandText = ("delete from duoxiangxuanzhenticuotijilu where 编号=" & dangqianxuandinghang + 1 & "") '删除指定行
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    datacmd.ExecuteNonQuery()

                    datacmd.CommandText = "select * from duoxiangxuanzhenticuotijilu order by 编号 ASC"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    cuotiguanlishujujilu.Clear()
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    For dangqianhang = 0 To cuotijiluzhs - 1

                        dstbh = cuotiguanlishujujilu.Rows(dangqianhang).Item(0) '编号

                        datacmd.CommandText = ("update duoxiangxuanzhenticuotijilu set 编号='" & (dangqianhang + 1) & "'where 编号=" & dstbh & "")
                        datacmd.Connection = datas
                        dataada.SelectCommand = datacmd
                        datacmd.ExecuteNonQuery()

                        dataada.Fill(cuotiguanlishujujilu)
                        cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量

                    Next
                    cuotiguanlishujujilu.Clear()
                    datacmd.CommandText = "select * from duoxiangxuanzhenticuotijilu order by 编号 ASC"
                    dataada.SelectCommand = datacmd
                    dataada.Fill(cuotiguanlishujujilu)
                    cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
                    cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
                    cuotiguanliListView.Items.Clear() '清空ListView

                    Dim zh As Integer = 0
                    For zh = 0 To cuotijiluzhs - 1
                        cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0) '编号
                        cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1) '题号
                        cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2) '试题内容
                        cuotimoshidxx1 = cuotiguanlishujujilu.Rows(zh).Item(3) '目视技巧选项1
                        cuotimoshidxx2 = cuotiguanlishujujilu.Rows(zh).Item(4) '目视技巧选项2
                        cuotimoshidxx3 = cuotiguanlishujujilu.Rows(zh).Item(5) '目视技巧选项3
                        cuotimoshidxx4 = cuotiguanlishujujilu.Rows(zh).Item(6) '目视技巧选项4
                        cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(7) '答题结果
                        ' Columns 8 to 11 hold four answer fields in place of a single
                        ' correct-answer column, which pushes the record time to column 12.
                        shitidaan1 = cuotiguanlishujujilu.Rows(zh).Item(8) '试题答案1
                        shitidaan2 = cuotiguanlishujujilu.Rows(zh).Item(9) '试题答案2
                        shitidaan3 = cuotiguanlishujujilu.Rows(zh).Item(10) '试题答案3
                        shitidaan4 = cuotiguanlishujujilu.Rows(zh).Item(11) '试题答案4
                        cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(12) '记录时间
                        cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx1) '添加选项1
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx2) '添加选项2
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx3) '添加选项3
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx4) '添加选项4
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                        cuotiguanliListView.Items(zh).SubItems.Add(shitidaan1) '添加数据
                        cuotiguanliListView.Items(zh).SubItems.Add(shitidaan2) '添加数据
                        cuotiguanliListView.Items(zh).SubItems.Add(shitidaan3) '添加数据
                        cuotiguanliListView.Items(zh).SubItems.Add(shitidaan4) '添加数据
                        cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
                    Next
                    datas.Close()
                    dangqianxuandingzhuangtai = False
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Switches the displayed type: rebuilds the ListView headers for that type's layout, reloads
    ''' its table and repopulates the list. Any earlier selection is dropped because list indexes
    ''' will now belong to a different table.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged '选择的类型改变
        '显示所有问题
        xuandingcuotiliexing = ComboBox1.SelectedItem.ToString '选定错题类型
        dangqianxuandingzhuangtai = False
        ' A selected text other than the three type strings matches no branch, leaving headers,
        ' table and list as they were.
        If xuandingcuotiliexing = "判断试题" Then
            ' Headers are rebuilt so their count and order match the subitems added below: six for
            ' judgment questions.
            cuotiguanliListView.Columns.Clear() '清除
            '添加栏
            cuotiguanliListView.Columns.Add("编号", 60)
            cuotiguanliListView.Columns.Add("题号", 100)
            cuotiguanliListView.Columns.Add("试题内容", 200)
            cuotiguanliListView.Columns.Add("答题结果", 60)
            cuotiguanliListView.Columns.Add("正确答案", 60)
            cuotiguanliListView.Columns.Add("记录时间", 200)
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            datas.Open()
            datacmd.CommandText = "select * from panduanticuotijilu order by 编号 ASC"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Reset drops the previous type's columns. The three tables have 6, 10 and 13 columns,
            ' and the positional Item indexes below assume the table holds only this query's
            ' columns.
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)

            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
            cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
            ' On an empty table the list is still cleared, so items of the previously shown type
            ' don't remain under the new headers; EnsureVisible is skipped.
            If cuotijiluzhs = 0 Then
                cuotiguanliListView.Items.Clear() '清空ListView
                datas.Close()
                Return
            End If
            cuotiguanliListView.Items.Clear() '清空ListView

            Dim zh As Integer = 0
            For zh = 0 To cuotijiluzhs - 1
                cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0)
                cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1)
                cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2)
                cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(3)
                cuotizhengquedaan = cuotiguanlishujujilu.Rows(zh).Item(4)
                cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(5)

                cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                cuotiguanliListView.Items(zh).SubItems.Add(cuotizhengquedaan) '添加正确答案
                cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
            Next
            datas.Close()
            cuotiguanliListView.EnsureVisible(cuotijiluzhs - 1)  '最后一个
        End If

        ' Ten headers, matching columns 0 to 9 of the single-choice table.
        If xuandingcuotiliexing = "单选试题" Then
            cuotiguanliListView.Columns.Clear() '清除
            '添加栏
            cuotiguanliListView.Columns.Add("编号", 60)
            cuotiguanliListView.Columns.Add("题号", 100)
            cuotiguanliListView.Columns.Add("试题内容", 200)
            cuotiguanliListView.Columns.Add("试题选项一", 100)
            cuotiguanliListView.Columns.Add("试题选项二", 100)
            cuotiguanliListView.Columns.Add("试题选项三", 100)
            cuotiguanliListView.Columns.Add("试题选项四", 100)
            cuotiguanliListView.Columns.Add("答题结果", 60)
            cuotiguanliListView.Columns.Add("正确答案", 60)
            cuotiguanliListView.Columns.Add("记录时间", 200)
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            datas.Open()
            datacmd.CommandText = "select * from danxuanticuotijilu order by 编号 ASC"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)

            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
            cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
            If cuotijiluzhs = 0 Then
                cuotiguanliListView.Items.Clear() '清空ListView
                datas.Close()
                Return
            End If
            ' Old items go only after the table has loaded, so the list is rebuilt from index 0
            ' and Items(zh) below addresses the item just added.
            cuotiguanliListView.Items.Clear() '清空ListView

            Dim zh As Integer = 0
            For zh = 0 To cuotijiluzhs - 1
                cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0) '编号
                cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1) '题号
                cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2) '试题内容
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(zh).Item(3) '目视技巧选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(zh).Item(4) '目视技巧选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(zh).Item(5) '目视技巧选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(zh).Item(6) '目视技巧选项4
                cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(7) '答题结果
                cuotizhengquedaan = cuotiguanlishujujilu.Rows(zh).Item(8) '正确答案
                cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(9) '记录时间
                cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx1) '添加选项1
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx2) '添加选项2
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx3) '添加选项3
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx4) '添加选项4
                cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                cuotiguanliListView.Items(zh).SubItems.Add(cuotizhengquedaan) '添加正确答案
                cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
            Next
            datas.Close()
            cuotiguanliListView.EnsureVisible(cuotijiluzhs - 1)  '最后一个
        End If

        ' Thirteen headers: four option columns plus four answer columns and the record time.
        If xuandingcuotiliexing = "多选试题" Then
            cuotiguanliListView.Columns.Clear() '清除
            '添加栏
            cuotiguanliListView.Columns.Add("编号", 60)
            cuotiguanliListView.Columns.Add("题号", 100)
            cuotiguanliListView.Columns.Add("试题内容", 200)
            cuotiguanliListView.Columns.Add("试题选项一", 100)
            cuotiguanliListView.Columns.Add("试题选项二", 100)
            cuotiguanliListView.Columns.Add("试题选项三", 100)
            cuotiguanliListView.Columns.Add("试题选项四", 100)
            cuotiguanliListView.Columns.Add("答题结果", 60)
            cuotiguanliListView.Columns.Add("试题答案1", 100)
            cuotiguanliListView.Columns.Add("试题答案2", 100)
            cuotiguanliListView.Columns.Add("试题答案3", 100)
            cuotiguanliListView.Columns.Add("试题答案4", 100)
            cuotiguanliListView.Columns.Add("记录时间", 200)
            xuandingliexingLabel.Text = "选定类型:" & xuandingcuotiliexing '显示类型
            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzhenticuotijilu order by 编号 ASC"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            cuotiguanlishujujilu.Reset()
            dataada.Fill(cuotiguanlishujujilu)

            cuotijiluzhs = cuotiguanlishujujilu.Rows.Count '错题数量
            cuotishuliangLabel.Text = "错题数量:" & cuotijiluzhs & "题" '显示错题号
            If cuotijiluzhs = 0 Then
                cuotiguanliListView.Items.Clear() '清空ListView
                datas.Close()
                Return
            End If
            cuotiguanliListView.Items.Clear() '清空ListView

            Dim zh As Integer = 0
            For zh = 0 To cuotijiluzhs - 1
                cuotibianhao = cuotiguanlishujujilu.Rows(zh).Item(0) '编号
                cuotitihao = cuotiguanlishujujilu.Rows(zh).Item(1) '题号
                cuotishitineirong = cuotiguanlishujujilu.Rows(zh).Item(2) '试题内容
                cuotimoshidxx1 = cuotiguanlishujujilu.Rows(zh).Item(3) '目视技巧选项1
                cuotimoshidxx2 = cuotiguanlishujujilu.Rows(zh).Item(4) '目视技巧选项2
                cuotimoshidxx3 = cuotiguanlishujujilu.Rows(zh).Item(5) '目视技巧选项3
                cuotimoshidxx4 = cuotiguanlishujujilu.Rows(zh).Item(6) '目视技巧选项4
                cuotidatijieguo = cuotiguanlishujujilu.Rows(zh).Item(7) '答题结果
                shitidaan1 = cuotiguanlishujujilu.Rows(zh).Item(8) '试题答案1
                shitidaan2 = cuotiguanlishujujilu.Rows(zh).Item(9) '试题答案2
                shitidaan3 = cuotiguanlishujujilu.Rows(zh).Item(10) '试题答案3
                shitidaan4 = cuotiguanlishujujilu.Rows(zh).Item(11) '试题答案4
                cuotijilushijian = cuotiguanlishujujilu.Rows(zh).Item(12) '记录时间
                cuotiguanliListView.Items.Add(cuotibianhao) '添加编号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotitihao) '添加题号
                cuotiguanliListView.Items(zh).SubItems.Add(cuotishitineirong) '添加试题内容
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx1) '添加选项1
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx2) '添加选项2
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx3) '添加选项3
                cuotiguanliListView.Items(zh).SubItems.Add(cuotimoshidxx4) '添加选项4
                cuotiguanliListView.Items(zh).SubItems.Add(cuotidatijieguo) '添加答题结果
                cuotiguanliListView.Items(zh).SubItems.Add(shitidaan1) '添加数据
                cuotiguanliListView.Items(zh).SubItems.Add(shitidaan2) '添加数据
                cuotiguanliListView.Items(zh).SubItems.Add(shitidaan3) '添加数据
                cuotiguanliListView.Items(zh).SubItems.Add(shitidaan4) '添加数据
                cuotiguanliListView.Items(zh).SubItems.Add(cuotijilushijian) '添加记录时间
            Next
            datas.Close()
            ' Safe from index -1 only because the empty case returned above.
            cuotiguanliListView.EnsureVisible(cuotijiluzhs - 1)  '最后一个
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; nothing is written to the database here.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click '离开错题
        Me.Close()
    End Sub

    ''' <summary>
    ''' Records the focused item's index as the selected row and sets the flag read by the
    ''' delete-selected button. The same index is used on the DataTable, which works because the
    ''' list was built from that table in row order. dstbh and dsth receive that row's 编号 and 题号.
    ''' </summary>
    Private Sub cuotiguanliListView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cuotiguanliListView.Click '点击
        dangqianxuandinghang = cuotiguanliListView.FocusedItem.Index       '选定的行
        dangqianxuandingzhuangtai = True
        dstbh = cuotiguanlishujujilu.Rows(dangqianxuandinghang).Item(0) '编号 
        dsth = cuotiguanlishujujilu.Rows(dangqianxuandinghang).Item(1) '题号 
    End Sub

    ''' <summary>
    ''' Does exactly what a single click does, so a double-click leaves the same selection state.
    ''' </summary>
    Private Sub cuotiguanliListView_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cuotiguanliListView.DoubleClick '双击
        dangqianxuandinghang = cuotiguanliListView.FocusedItem.Index       '选定的行
        dangqianxuandingzhuangtai = True
        dstbh = cuotiguanlishujujilu.Rows(dangqianxuandinghang).Item(0) '编号 
        dsth = cuotiguanlishujujilu.Rows(dangqianxuandinghang).Item(1) '题号 
    End Sub
End Class
