''' <summary>
''' Shows and clears exam statistics kept in tiku.mdb, an Access database in the current directory.
''' On load it reads the counts row of kaocitongji into five labels and lists every
''' kaoshichengjijilu score record in the ListView, scrolled to the last one. One button deletes all
''' score records, another zeroes the five counts and shows them again, and a third closes the form.
''' Each step reuses one connection, command and adapter, opening the connection before a query and
''' closing it after, and the two filled DataTables serve as the form's copies of both tables.
''' </summary>
Public Class chengjitongji

    Private Sub chengjitongji_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CurDir() is the process's current working directory, so the database is found relative
        ' to it.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " + CurDir() + "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from kaocitongji" '选择该数据表
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        kaocitongjibiaoge.Clear()
        dataada.Fill(kaocitongjibiaoge)   '将所有数据填充到该数据表变量中
        kaocitongji = kaocitongjibiaoge.Rows.Count    ' 将所有的数据条数赋值到显示变量中
        datas.Close()
        ' Row 0 is the only counts row read, and columns 1 to 5 hold the five per-type counts, so
        ' the table must hold at least one row here.
        panduanshitikaociLabel.Text = "判断试题考次:" & kaocitongjibiaoge.Rows(0).Item(1)
        danxuanshitikaociLabel.Text = "单选试题考次:" & kaocitongjibiaoge.Rows(0).Item(2)
        duoxuanshitikaociLabel.Text = "多选试题考次:" & kaocitongjibiaoge.Rows(0).Item(3)
        mingcijieshikaociLabel.Text = "名词解释考次:" & kaocitongjibiaoge.Rows(0).Item(4)
        wendashitikaociLabel.Text = "问答试题考次:" & kaocitongjibiaoge.Rows(0).Item(5)

        datas.Open()
        datacmd.CommandText = "select * from kaoshichengjijilu" '选择该数据表
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops the columns as well as the rows, so Fill rebuilds the schema from this table
        ' and not from the previous one.
        chengjitongjibiaoge.Reset()
        dataada.Fill(chengjitongjibiaoge)   '将所有数据填充到该数据表变量中
        chengjitongjishujuzhongshu = chengjitongjibiaoge.Rows.Count    ' 将所有的数据条数赋值到显示变量中
        ' With no records the label and list stay as they were, and the connection is closed
        ' before leaving.
        If chengjitongjishujuzhongshu = 0 Then
            datas.Close()  '再关闭连接
            Exit Sub
        End If
        chengjijilushuliangLabel.Text = "成绩记录数量:" & chengjitongjishujuzhongshu & "条"
        datas.Close()  '再关闭连接

        chengjitongjiListView.Items.Clear()  ' 清除试题列表里面的所有条目
        ' The record's values are the loop's own, so the exam screen keeps its kind, mode, times and
        ' counts.
        Dim a1, dangqiankaoci, zhengqueshuliang, cuowushuliang, tiaoguoshitishuliang, datazhs As Integer
        Dim kaishishijian, tijiaoshijian, shitiliexing, chutimoshizhuangtai As String
        ' The list is cleared first, so index a1 is both the table row and the item just added for
        ' it.
        For a1 = 0 To chengjitongjishujuzhongshu - 1 Step 1
            ' Column 0 becomes the item text; columns 1 to 9 follow as subitems in table order.
            chengjitongjibianhao = chengjitongjibiaoge.Rows(a1).Item(0)
            dangqiankaoci = chengjitongjibiaoge.Rows(a1).Item(1)
            kaishishijian = chengjitongjibiaoge.Rows(a1).Item(2)
            tijiaoshijian = chengjitongjibiaoge.Rows(a1).Item(3)
            zhengqueshuliang = chengjitongjibiaoge.Rows(a1).Item(4)
            cuowushuliang = chengjitongjibiaoge.Rows(a1).Item(5)
            tiaoguoshitishuliang = chengjitongjibiaoge.Rows(a1).Item(6)
            datazhs = chengjitongjibiaoge.Rows(a1).Item(7)
            shitiliexing = chengjitongjibiaoge.Rows(a1).Item(8)
            chutimoshizhuangtai = chengjitongjibiaoge.Rows(a1).Item(9)

            chengjitongjiListView.Items.Add(chengjitongjibianhao)
            chengjitongjiListView.Items(a1).SubItems.Add(dangqiankaoci)
            chengjitongjiListView.Items(a1).SubItems.Add(kaishishijian)
            chengjitongjiListView.Items(a1).SubItems.Add(tijiaoshijian)
            chengjitongjiListView.Items(a1).SubItems.Add(zhengqueshuliang)
            chengjitongjiListView.Items(a1).SubItems.Add(cuowushuliang)
            chengjitongjiListView.Items(a1).SubItems.Add(tiaoguoshitishuliang)
            chengjitongjiListView.Items(a1).SubItems.Add(datazhs)
            chengjitongjiListView.Items(a1).SubItems.Add(shitiliexing)
            chengjitongjiListView.Items(a1).SubItems.Add(chutimoshizhuangtai)
        Next

        ' The early exit above guarantees at least one item, so the last index is at least 0.
        chengjitongjiListView.EnsureVisible(chengjitongjishujuzhongshu - 1)   ' 自动向下滚动到底部

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If chengjitongjibiaoge.Rows.Count = 0 Then
            MsgBox("没有任何成绩统计记录", , "友情提示")
            Exit Sub
        End If
        ' Only Yes deletes; No and Cancel leave everything unchanged.
        If MsgBox("您确定要全部删除成绩统计的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
            datas.Open()
            datacmd.CommandText = "DELETE * from kaoshichengjijilu "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            chengjitongjibiaoge.Clear()   '清除前面的信息
            ' Fill runs the DELETE and gets no rows back, so the table stays empty and the label
            ' below reads 0.
            dataada.Fill(chengjitongjibiaoge)    '将所有数据填充到该数据表变量中

            chengjijilushuliangLabel.Text = "成绩记录数量:" & chengjitongjibiaoge.Rows.Count & "条"

            datas.Close()  '再关闭连接
            chengjitongjiListView.Items.Clear()  ' 清除试题列表里面的所有条目
            chengjitongjibiaoge.Reset()
            chengjitongjishujuzhongshu = 0
            MsgBox("删除完毕", , "结果提示")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' There is nothing to reset only when all five counts (columns 1 to 5) are 0.
        If Enumerable.Range(1, 5).All(Function(lie) kaocitongjibiaoge.Rows(0).Item(lie).ToString = 0) Then
            MsgBox("没有任何考次记录", , "友情提示")
            Exit Sub
        End If
        If MsgBox("您确定要全部删除考次记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
            datas.Open()
            ' Every count is written as the text '0', and only the row whose 编号 is 1 is changed.
            datacmd.CommandText = "update kaocitongji set 编号='" & 1 & "',判断试题考次='" & 0 & _
                "',单选试题考次='" & 0 & "',多选试题考次='" & 0 & "',名词解释考次='" & 0 & _
                "',问答试题考次='" & 0 & "'where 编号='" & 1 & "'" '选择该数据表
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()
            datas.Close()  '关闭连接
            datas.Open()
            datacmd.CommandText = "select * from kaocitongji" '选择该数据表
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)   '将所有数据填充到该数据表变量中
            ' Fill opens a closed connection itself and closes it again, so the reload after Close
            ' still reads the table.
            datas.Close()
            kaocitongjibiaoge.Clear()
            dataada.Fill(kaocitongjibiaoge)   '将所有数据填充到该数据表变量中
            ' The labels are rebuilt from the reloaded row, so they show the values now stored.
            panduanshitikaociLabel.Text = "判断试题考次:" & kaocitongjibiaoge.Rows(0).Item(1)
            danxuanshitikaociLabel.Text = "单选试题考次:" & kaocitongjibiaoge.Rows(0).Item(2)
            duoxuanshitikaociLabel.Text = "多选试题考次:" & kaocitongjibiaoge.Rows(0).Item(3)
            mingcijieshikaociLabel.Text = "名词解释考次:" & kaocitongjibiaoge.Rows(0).Item(4)
            wendashitikaociLabel.Text = "问答试题考次:" & kaocitongjibiaoge.Rows(0).Item(5)
            chengjitongjishujuzhongshu = 0
            MsgBox("删除完毕", , "结果提示")
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Closing the form is the only action of this button.
        Me.Close()
    End Sub
End Class
