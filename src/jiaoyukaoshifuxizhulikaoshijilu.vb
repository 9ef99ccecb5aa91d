''' <summary>
''' The exam log: the twin of the usage log (jiaoyukaoshifuxizhulishiyongjilu) over table kaoshijilu.
''' </summary>
Public Class jiaoyukaoshifuxizhulikaoshijilu

    Private Sub jiaoyukaoshifuxizhulikaoshijilu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Unlike the bank form, this form Clears the table rather than Resetting it, so its
        ' columns are kept between loads.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from kaoshijilu"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        kaoshijilubiaoge.Clear()
        dataada.Fill(kaoshijilubiaoge)
        ' The count drives both the list size and the empty guard on delete.
        kaoshijiluzhongshu = kaoshijilubiaoge.Rows.Count
        datas.Close()
        xianshijilu()
    End Sub

    ''' <summary>Shows the rows of kaoshijilubiaoge and their count.</summary>
    Private Sub xianshijilu()
        jilushuliangLabel.Text = "记录总数:" & kaoshijiluzhongshu & "条"
        kaoshijilushujuListView.Items.Clear()
        ' The first column shows the 1-based position, not a stored key. Columns 1 and 2 of each
        ' row become the subitems.
        For i As Integer = 0 To kaoshijiluzhongshu - 1
            kaoshijilushujuListView.Items.Add(i + 1)
            kaoshijilushujuListView.Items(i).SubItems.Add(kaoshijilubiaoge.Rows(i).Item(1).ToString)
            kaoshijilushujuListView.Items(i).SubItems.Add(kaoshijilubiaoge.Rows(i).Item(2).ToString)
        Next
        If kaoshijiluzhongshu > 0 Then kaoshijilushujuListView.EnsureVisible(kaoshijiluzhongshu - 1)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Nothing is asked or deleted when the log is already empty.
        If kaoshijiluzhongshu = 0 Then MsgBox("没有任何考试记录数据", MsgBoxStyle.OkOnly, "友情提示") : Exit Sub
        If MsgBox("您确定要全部删除考试记录的内容吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") = MsgBoxResult.Yes Then
            datas.Open()
            datacmd.CommandText = "DELETE * from kaoshijilu"
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery()
            datas.Close()
            ' After the delete, the local table and count are cleared directly instead of
            ' re-queried, so the list redraws empty.
            kaoshijilubiaoge.Clear()
            kaoshijiluzhongshu = 0
            xianshijilu()
            MsgBox("删除完毕", MsgBoxStyle.OkOnly, "结果提示")
        End If
    End Sub
End Class
