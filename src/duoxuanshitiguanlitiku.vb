''' <summary>
''' Form for the multiple-choice table duoxiangxuanzheshitiguanli, after danxuanguanlitiku. Its
''' columns are the ones Form1 reads: 0 编号, 1 题号, 2 试题内容, 3 to 6 the options, 7 to 10 the
''' right options' texts in option order ("" where an option is not right), 11 how many are right.
''' ListView item i shows databiaoge row i.
''' </summary>
Public Class duoxuanshitiguanlitiku

    ''' <summary>
    ''' The database path comes from CurDir(), the working directory, not the program's own folder.
    ''' </summary>
    Private Sub duoxuanshitiguanlitiku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        shuaxinliebiao()
    End Sub

    ''' <summary>Refills databiaoge, rebuilds the list and shows the bank and overall totals.</summary>
    Private Sub shuaxinliebiao()
        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops both the rows and the columns, so the schema comes fresh from this query on
        ' each refresh.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        ' This count also serves later as the last list index plus one, and as the base for the
        ' next 编号 in Button5_Click.
        duoxuanshitizhs = databiaoge.Rows.Count()
        datas.Close()
        shitishuliangLabel.Text = "试题数量:" & duoxuanshitizhs & "题"
        duoxuanListView.Items.Clear()
        ' The rebuilt list has no selection, so edit and delete need a new click before they will
        ' run.
        dangqianxuandingzhuangtai = False
        ' Item text is column 0 (编号) and columns 1 to 11 become subitems, so list item i shows
        ' databiaoge row i.
        For a1 = 0 To duoxuanshitizhs - 1
            duoxuanListView.Items.Add(databiaoge.Rows(a1).Item(0).ToString)
            For lie As Integer = 1 To 11
                duoxuanListView.Items(a1).SubItems.Add(databiaoge.Rows(a1).Item(lie).ToString)
            Next
        Next a1
        ' The guard keeps EnsureVisible from being given -1 when the table is empty.
        If duoxuanshitizhs > 0 Then duoxuanListView.EnsureVisible(duoxuanshitizhs - 1)

        ' The total starts from this table's count and adds the other four banks' counts. For
        ' example, 3 rows here and 3 in each other table gives 15.
        tikuzhs = duoxuanshitizhs
        For Each biao As String In {"panduanguanlitiku", "danxuanguanlitiku", "mingcijieshiguanlitiku", "wendashitiguanlitiku"}
            datas.Open()
            datacmd.CommandText = "select * from " & biao
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            tikuzhs = tikuzhs + tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
        Next
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        ' The main window's label is written too, so it shows the new total without being
        ' reloaded.
        Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
    End Sub

    ''' <summary>Adds the question text, the options and, for each checked option, its text as a right answer.</summary>
    Private Sub canshu()
        ' Values are added in the order of the ? marks in the insert and update text: content,
        ' four options, four answers, then the count. Binding is by position, so this order must
        ' match the SQL.
        Dim xuanxiang() As TextBox = {xuanxiangTextBox1, xuanxiangTextBox2, xuanxiangTextBox3, xuanxiangTextBox4}
        Dim daan() As CheckBox = {CheckBox1, CheckBox2, CheckBox3, CheckBox4}
        daanshuliang = 0
        datacmd.Parameters.AddWithValue("@neirong", duoxuanneirongTextBox.Text)
        For i As Integer = 0 To 3
            datacmd.Parameters.AddWithValue("@xuanxiang" & i, xuanxiang(i).Text)
        Next
        For i As Integer = 0 To 3
            ' An unchecked option stores "". For example, options 甲乙丙丁 with boxes 1 and 3 checked
            ' store 甲, "", 丙, "" and a count of 2.
            datacmd.Parameters.AddWithValue("@daan" & i, If(daan(i).Checked, xuanxiang(i).Text, ""))
            If daan(i).Checked Then daanshuliang = daanshuliang + 1
        Next
        datacmd.Parameters.AddWithValue("@shuliang", daanshuliang)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If duoxuanneirongTextBox.Text = "" Then
            MsgBox("试题内容为空")
            Exit Sub
        End If
        If xuanxiangTextBox1.Text = "" Then
            MsgBox("试题选项一的内容为空")
            Exit Sub
        End If
        If xuanxiangTextBox2.Text = "" Then
            MsgBox("试题选项二的内容为空")
            Exit Sub
        End If
        If xuanxiangTextBox3.Text = "" Then
            MsgBox("试题选项三的内容为空")
            Exit Sub
        End If
        If xuanxiangTextBox4.Text = "" Then
            MsgBox("试题选项四的内容为空")
            Exit Sub
        End If
        ' The duplicate check compares the exact text with column 2 of the loaded rows. Only Yes
        ' goes on to insert; No or Cancel aborts the add.
        For a1 = 0 To duoxuanshitizhs - 1
            If duoxuanneirongTextBox.Text = databiaoge.Rows(a1).Item(2).ToString Then
                If MsgBox("当前试题内容在试题库中已经存在", MsgBoxStyle.YesNoCancel, "添加提示") <> MsgBoxResult.Yes Then Exit Sub
                Exit For
            End If
        Next a1
        datas.Open()
        datacmd.CommandText = "insert into duoxiangxuanzheshitiguanli(编号,题号,试题内容,试题选项1,试题选项2,试题选项3,试题选项4,试题答案1,试题答案2,试题答案3,试题答案4,答案数量) values(?,?,?,?,?,?,?,?,?,?,?,?)"
        ' Clearing first drops values left over from any earlier statement on the shared command.
        datacmd.Parameters.Clear()
        ' 编号 and 题号 are count + 1, which relies on the rows being numbered 1..n. Deleting one row
        ' keeps them that way. With 3 rows, the new row gets 4.
        datacmd.Parameters.AddWithValue("@bianhao", duoxuanshitizhs + 1)
        datacmd.Parameters.AddWithValue("@tihao", duoxuanshitizhs + 1)
        canshu()
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        datas.Close()
        ' The inputs are cleared before the refresh, so the form is empty and has no selection
        ' after an add.
        Button6_Click(sender, e)
        shuaxinliebiao()
    End Sub

    Private Sub CheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click, CheckBox2.Click, CheckBox3.Click, CheckBox4.Click
        Dim xuanxiang() As TextBox = {xuanxiangTextBox1, xuanxiangTextBox2, xuanxiangTextBox3, xuanxiangTextBox4}
        Dim daan() As CheckBox = {CheckBox1, CheckBox2, CheckBox3, CheckBox4}
        duoxuanshitidaan = ""
        For i As Integer = 0 To 3
            ' Each checked option's text is followed by a space. For example, 甲 and 丙 checked
            ' gives "甲 丙 ".
            If daan(i).Checked Then duoxuanshitidaan = duoxuanshitidaan & xuanxiang(i).Text & " "
        Next
        shitidaanLabel.Text = "试题答案:" & duoxuanshitidaan
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        duoxuanneirongTextBox.Text = ""
        xuanxiangTextBox1.Text = ""
        xuanxiangTextBox2.Text = ""
        xuanxiangTextBox3.Text = ""
        xuanxiangTextBox4.Text = ""
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        shitidaanLabel.Text = "试题答案:"
    End Sub

    Private Sub duoxuanListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles duoxuanListView.Click, duoxuanListView.DoubleClick
        ' The focused item's index is also the databiaoge row index, because the list was built
        ' from that table in order.
        dangqianxuandinghang = duoxuanListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        Dim hang As DataRow = databiaoge.Rows(dangqianxuandinghang)
        dstbh = hang.Item(0)
        duoxuanneirongTextBox.Text = hang.Item(2).ToString
        xuanxiangTextBox1.Text = hang.Item(3).ToString
        xuanxiangTextBox2.Text = hang.Item(4).ToString
        xuanxiangTextBox3.Text = hang.Item(5).ToString
        xuanxiangTextBox4.Text = hang.Item(6).ToString
        ' A non-empty stored answer marks that option as right.
        CheckBox1.Checked = hang.Item(7).ToString <> ""
        CheckBox2.Checked = hang.Item(8).ToString <> ""
        CheckBox3.Checked = hang.Item(9).ToString <> ""
        CheckBox4.Checked = hang.Item(10).ToString <> ""
        ' Called directly because setting Checked in code does not raise Click, and the answer
        ' label must match the loaded row.
        CheckBox_Click(sender, e)
    End Sub

    ''' <summary>Saves the inputs over the row whose 编号 is in dstbh (the one selected since the list was last rebuilt).</summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If dangqianxuandingzhuangtai = False Then MsgBox("请先指定要修改的内容", , "提示") : Exit Sub
        datas.Open()
        ' The ten values from canshu come first, then dstbh for the WHERE clause, matching the
        ' order of the ? marks.
        datacmd.CommandText = "update duoxiangxuanzheshitiguanli set 试题内容=?,试题选项1=?,试题选项2=?,试题选项3=?,试题选项4=?,试题答案1=?,试题答案2=?,试题答案3=?,试题答案4=?,答案数量=? where 编号=?"
        datacmd.Parameters.Clear()
        canshu()
        datacmd.Parameters.AddWithValue("@bianhao", dstbh)
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        datas.Close()
        shuaxinliebiao()
        ' The rebuild scrolled the list to the last row, so the edited row is brought back into
        ' view.
        duoxuanListView.EnsureVisible(dangqianxuandinghang)
    End Sub

    ''' <summary>Deletes the selected row, then numbers the rest 1..n again (编号 and 题号).</summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If dangqianxuandingzhuangtai = False Then
            MsgBox("请先指定要删除的内容", , "提示")
            Exit Sub
        End If
        If MsgBox("你确定要删除指定内容吗?", MsgBoxStyle.YesNoCancel, "提示") <> MsgBoxResult.Yes Then Exit Sub
        datas.Open()
        datacmd.Connection = datas
        datacmd.CommandText = "delete from duoxiangxuanzheshitiguanli where 编号=?"
        datacmd.Parameters.Clear()
        ' The 编号 is read from databiaoge before any renumbering, while the table still matches the
        ' list.
        datacmd.Parameters.AddWithValue("@bianhao", databiaoge.Rows(dangqianxuandinghang).Item(0))
        datacmd.ExecuteNonQuery()
        datacmd.CommandText = "update duoxiangxuanzheshitiguanli set 编号=?,题号=? where 编号=?"
        ' This walks the old rows in ascending order. Rows before the deleted index take hang + 1
        ' and rows after it take hang. Deleting index 0 of 编号 1..4 maps 2→1, 3→2 and 4→3. Each
        ' target 编号 is already free when it is written.
        For hang As Integer = 0 To duoxuanshitizhs - 1
            If hang = dangqianxuandinghang Then Continue For
            Dim xinbianhao As Integer = If(hang < dangqianxuandinghang, hang + 1, hang)
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("@bianhao", xinbianhao)
            datacmd.Parameters.AddWithValue("@tihao", xinbianhao)
            datacmd.Parameters.AddWithValue("@jiubianhao", databiaoge.Rows(hang).Item(0))
            datacmd.ExecuteNonQuery()
        Next
        datacmd.Parameters.Clear()
        datas.Close()
        shuaxinliebiao()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The count is the one from the last refresh, so rows added outside this form since then
        ' are not seen here.
        If duoxuanshitizhs = 0 Then
            MsgBox("没有任何多选试题记录", , "友情提示")
            Exit Sub
        End If
        If MsgBox("您确定要删除全部试题的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示") <> MsgBoxResult.Yes Then Exit Sub
        datas.Open()
        ' "DELETE *" is Access syntax.
        datacmd.CommandText = "DELETE * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datas.Close()
        shuaxinliebiao()
        MsgBox("删除完毕", , "结果提示")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        duoxuanListView.EnsureVisible(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        duoxuanListView.EnsureVisible(duoxuanshitizhs - 1)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Close()
    End Sub
End Class
