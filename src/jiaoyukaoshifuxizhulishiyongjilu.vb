''' <summary>
''' Shows every row of the shiyongjilu table from the tiku.mdb Access database in the current
''' directory, and can delete all of them. The Load handler and the delete handler share the
''' connection, command, adapter, table and count fields. Each one opens the connection, fills the
''' table through the adapter, sets the count and the label, and then closes the connection. The
''' delete handler checks that count to refuse a delete when there are no records.
''' </summary>
Public Class jiaoyukaoshifuxizhulishiyongjilu

    Private Sub jiaoyukaoshifuxizhulishiyongjilu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from shiyongjilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        shiyongjilubiaoge.Clear()
        dataada.Fill(shiyongjilubiaoge)
        shiyongjiluzhongshu = shiyongjilubiaoge.Rows.Count
        jilushuliangLabel.Text = "记录总数:" & shiyongjiluzhongshu & "条"
        datas.Close()
        ' With no rows the list is left untouched, so EnsureVisible is never called with index -1.
        If shiyongjiluzhongshu = 0 Then Exit Sub
        Dim i As Integer = 0
        shiyongjilushujuListView.Items.Clear()
        For i = 0 To shiyongjiluzhongshu - 1
            ' Column 0 is read but not shown; the first column instead numbers rows from 1, so row
            ' index 2 shows 3.
            shiyongjilubianhao = shiyongjilubiaoge.Rows(i).Item(0)
            jilushijian = shiyongjilubiaoge.Rows(i).Item(1)
            shijian = shiyongjilubiaoge.Rows(i).Item(2)
            shiyongjilushujuListView.Items.Add(i + 1)
            shiyongjilushujuListView.Items(i).SubItems.Add(jilushijian)
            shiyongjilushujuListView.Items(i).SubItems.Add(shijian)
        Next
        ' Scrolls the list so that the last row is in view.
        shiyongjilushujuListView.EnsureVisible(shiyongjiluzhongshu - 1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If shiyongjiluzhongshu = 0 Then MsgBox("没有任何使用记录数据", MsgBoxStyle.OkOnly, "友情提示") : Exit Sub
        Dim xiaoxi As MsgBoxResult = MsgBox("您确定要全部删除使用记录的内容吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示")
        ' Only Yes deletes; No and Cancel leave everything as it is.
        If xiaoxi = MsgBoxResult.Yes Then
            datas.Open()
            datacmd.CommandText = "DELETE * from shiyongjilu "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            shiyongjilubiaoge.Reset()
            ' Fill runs the DELETE as its select command and gets no rows back, so the table is
            ' empty, the count becomes 0 and the loop below adds nothing.
            dataada.Fill(shiyongjilubiaoge)
            shiyongjiluzhongshu = shiyongjilubiaoge.Rows.Count
            jilushuliangLabel.Text = "记录总数:" & shiyongjiluzhongshu & "条"
            datas.Close()

            Dim i As Integer = 0
            shiyongjilushujuListView.Items.Clear()
            For i = 0 To shiyongjiluzhongshu - 1
                shiyongjilubianhao = shiyongjilubiaoge.Rows(i).Item(0)
                jilushijian = shiyongjilubiaoge.Rows(i).Item(1)
                shijian = shiyongjilubiaoge.Rows(i).Item(2)
                shiyongjilushujuListView.Items.Add(i + 1)
                shiyongjilushujuListView.Items(i).SubItems.Add(jilushijian)
                shiyongjilushujuListView.Items(i).SubItems.Add(shijian)
            Next
            shiyongjilubiaoge.Reset()
            shiyongjiluzhongshu = 0
            MsgBox("删除完毕", MsgBoxStyle.OkOnly, "结果提示")
        End If
    End Sub
End Class
