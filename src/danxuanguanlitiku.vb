''' <summary>
''' Maintains the single-choice question table of an Access database file and mirrors it in
''' danxuanListView, while also counting four other question tables so a bank-wide total can be
''' shown here and on Form1. The shared DataTable databiaoge is loaded in table order and the list
''' is built from it in the same order, so a list index is also a row index. List clicks copy that
''' row into shared variables such as dstbh and record its index and a selection flag. Add, edit and
''' delete each write to the database, reload databiaoge, rebuild the list and clear the flag, so a
''' row must be clicked again before the next edit or delete. Adding reads its answer from whichever
''' radio button was clicked last.
''' </summary>
Public Class danxuanguanlitiku

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Close()
    End Sub


    Dim opendatafile As String
    ''' <summary>
    ''' Picture value for the next insert; each insert stores it with a space appended and then sets
    ''' it back to an empty string.
    ''' </summary>
    Dim inputdatafile As String
    Dim tupianshuliang() As String
    Dim tupianshu As Integer
    ''' <summary>
    ''' Reads the whole single-choice table into databiaoge, fills the list from it and scrolls to
    ''' the last row, then counts the rows of four more tables to show the bank total. Adding a
    ''' duplicate question calls this handler directly to rebuild the form.
    ''' </summary>
    Private Sub guanlitiku_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The database path is taken from the process's current directory at the moment the form
        ' loads, not from where the program file sits.
        datas.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datas.Open()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        ' Reset drops both rows and columns, so Fill builds the columns afresh from the query and
        ' the table holds only the rows just read.
        databiaoge.Reset()
        dataada.Fill(databiaoge)
        ' This count bounds every loop over databiaoge and decides the number given to the next
        ' added question.
        danxuanshitizhs = databiaoge.Rows.Count()
        datas.Close()
        shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"


        ' With an empty table the list stays empty and only the overall total is computed.
        danxuanListView.Items.Clear()
        ' Edit and delete refuse to run until a list click sets this flag again.
        dangqianxuandingzhuangtai = False


        ' Columns are read by position, 0 to 8; the rest of the form treats position 0 as 编号 and 1
        ' as 题号, and the list shows all nine in the same order.
        For a1 = 0 To danxuanshitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            danxuanshitineirong = databiaoge.Rows(a1).Item(2)
            dxx1 = databiaoge.Rows(a1).Item(3)
            dxx2 = databiaoge.Rows(a1).Item(4)
            dxx3 = databiaoge.Rows(a1).Item(5)

            dxx4 = databiaoge.Rows(a1).Item(6)
            danxuanshitidaan = databiaoge.Rows(a1).Item(7)

            dsttp = databiaoge.Rows(a1).Item(8)

            ' Items are added in row order, so item a1 matches databiaoge row a1; the click
            ' handlers depend on that to find the clicked row.
            danxuanListView.Items.Add(dstbh)
            danxuanListView.Items(a1).SubItems.Add(dsth)
            danxuanListView.Items(a1).SubItems.Add(danxuanshitineirong)
            danxuanListView.Items(a1).SubItems.Add(dxx1)
            danxuanListView.Items(a1).SubItems.Add(dxx2)
            danxuanListView.Items(a1).SubItems.Add(dxx3)
            danxuanListView.Items(a1).SubItems.Add(dxx4)

            danxuanListView.Items(a1).SubItems.Add(danxuanshitidaan)

            danxuanListView.Items(a1).SubItems.Add(dsttp)


        Next a1
        datas.Close()

        ' An empty table has no last row to show.
        If danxuanshitizhs > 0 Then danxuanListView.EnsureVisible(danxuanshitizhs - 1)
        ' Each other table is read into tikuzhongliangbiaoge, and the Reset before each Fill keeps
        ' one table's rows from adding to the next table's count.
        datas.Open()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        panduanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()


        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()
        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()

        ' Counts of 10, 20, 5, 3 and 2 from the five tables give a total of 40.
        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
    End Sub

    ''' <summary>
    ''' Adds the question in the text boxes as a new row. Its 编号 and 题号 are both the current row
    ''' count plus one, which follows on from the last number only while rows stay numbered 1 to n,
    ''' as the delete handler keeps them. A question whose content exactly matches an existing row's
    ''' content is added only after the user answers Yes.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The content and all four options must be non-empty. The answer is not checked and is
        ' stored as "" when no answer button is on.
        If danxuanneirongTextBox.Text = "" Then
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
        ' Or evaluates all four buttons; only when none is checked is the answer cleared,
        ' otherwise the text set by the last radio click is used.
        If Not (RadioButton1.Checked Or RadioButton2.Checked Or RadioButton3.Checked Or RadioButton4.Checked) Then danxuanshitidaan = ""
        ' Scans the rows as last loaded into databiaoge, not the database itself; the first match
        ' decides the outcome, and both of its branches leave the handler.
        For a1 = 0 To danxuanshitizhs - 1
            danxuanshitineirong = databiaoge.Rows(a1).Item(2)
            If danxuanneirongTextBox.Text = danxuanshitineirong Then
                Dim tips1 As MsgBoxResult
                ' Yes inserts the duplicate; No or Cancel leave without adding anything.
                tips1 = MsgBox("当前试题内容在试题库中已经存在", MsgBoxStyle.YesNoCancel, "添加提示")
                If tips1 = MsgBoxResult.Yes Then
                    ' With 5 rows loaded, the new row gets 编号 and 题号 '6'.
                    dstbh = danxuanshitizhs + 1
                    dsth = danxuanshitizhs + 1

                    danxuanshitineirong = danxuanneirongTextBox.Text
                    dxx1 = xuanxiangTextBox1.Text
                    dxx2 = xuanxiangTextBox2.Text
                    dxx3 = xuanxiangTextBox3.Text
                    dxx4 = xuanxiangTextBox4.Text
                    datas.Open()
                    ' The two numbers go into the SQL text as quoted strings while the other seven
                    ' values are bound to the ? markers; OleDb binds those by position, so the
                    ' parameters must be added in the order of the column list, whatever their
                    ' names.
                    datacmd.CommandText = "insert into danxuanguanlitiku(编号,题号,试题内容,试题选项1,试题选项2,试题选项3,试题选项4,试题答案,试题图片) values('" & dstbh & "','" & dsth & "',?,?,?,?,?,?,?)"
                    datacmd.Parameters.Clear()
                    datacmd.Parameters.AddWithValue("@p1", danxuanshitineirong)
                    datacmd.Parameters.AddWithValue("@p2", dxx1)
                    datacmd.Parameters.AddWithValue("@p3", dxx2)
                    datacmd.Parameters.AddWithValue("@p4", dxx3)
                    datacmd.Parameters.AddWithValue("@p5", dxx4)
                    ' The answer is the one the checked radio button put in danxuanshitidaan.
                    datacmd.Parameters.AddWithValue("@p6", If(danxuanshitidaan, ""))
                    ' The trailing space means the stored picture value is never an empty string,
                    ' even when inputdatafile is Nothing.
                    datacmd.Parameters.AddWithValue("@p7", inputdatafile & " ")
                    datacmd.Connection = datas
                    datacmd.ExecuteNonQuery()
                    datacmd.Parameters.Clear()
                    ' Clear keeps the columns, so Fill can reload the rows and the new count
                    ' includes the added question.
                    databiaoge.Clear()
                    datacmd.CommandText = "select * from danxuanguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    danxuanshitizhs = databiaoge.Rows.Count()
                    inputdatafile = ""
                    databiaoge.Reset()
                    datacmd.CommandText = "select * from danxuanguanlitiku"
                    datacmd.Connection = datas
                    dataada.SelectCommand = datacmd
                    dataada.Fill(databiaoge)
                    danxuanshitizhs = databiaoge.Rows.Count()
                    shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
                    datas.Close()


                    danxuanneirongTextBox.Text = ""
                    xuanxiangTextBox1.Text = ""
                    xuanxiangTextBox2.Text = ""
                    xuanxiangTextBox3.Text = ""
                    xuanxiangTextBox4.Text = ""
                    danxuanshitineirong = ""
                    dxx1 = ""
                    dxx2 = ""
                    dxx3 = ""
                    dxx4 = ""
                    RadioButton1.Checked = False
                    RadioButton2.Checked = False
                    RadioButton3.Checked = False
                    ' With the radio buttons cleared, the next add stores no answer unless one is
                    ' clicked.
                    RadioButton4.Checked = False
                    ' The Load handler reopens the connection, rebuilds the list with the new row
                    ' and recomputes the bank total, which the next line copies to Form1.
                    guanlitiku_Load(sender, e)
                    Form1.tikuzhongliangLabel.Text = tikuzhongliangLabel.Text

                    Exit Sub

                Else
                    Exit Sub
                End If
            End If

        Next a1

        ' No duplicate was found, so the row is inserted with the same numbering and parameters as
        ' the duplicate branch, but the list and totals are rebuilt here instead of through the
        ' Load handler.
        dstbh = danxuanshitizhs + 1
        dsth = danxuanshitizhs + 1

        danxuanshitineirong = danxuanneirongTextBox.Text
        dxx1 = xuanxiangTextBox1.Text
        dxx2 = xuanxiangTextBox2.Text
        dxx3 = xuanxiangTextBox3.Text
        dxx4 = xuanxiangTextBox4.Text
        datas.Open()
        datacmd.CommandText = "insert into danxuanguanlitiku(编号,题号,试题内容,试题选项1,试题选项2,试题选项3,试题选项4,试题答案,试题图片) values('" & dstbh & "','" & dsth & "',?,?,?,?,?,?,?)"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("@p1", danxuanshitineirong)
        datacmd.Parameters.AddWithValue("@p2", dxx1)
        datacmd.Parameters.AddWithValue("@p3", dxx2)
        datacmd.Parameters.AddWithValue("@p4", dxx3)
        datacmd.Parameters.AddWithValue("@p5", dxx4)
        datacmd.Parameters.AddWithValue("@p6", If(danxuanshitidaan, ""))
        datacmd.Parameters.AddWithValue("@p7", inputdatafile & " ")
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        databiaoge.Clear()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        danxuanshitizhs = databiaoge.Rows.Count()
        ' Rebuilt from the reloaded rows so list indexes and data row indexes match again.
        danxuanListView.Items.Clear()
        dangqianxuandingzhuangtai = False

        For a1 = 0 To danxuanshitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            danxuanshitineirong = databiaoge.Rows(a1).Item(2)
            dxx1 = databiaoge.Rows(a1).Item(3)
            dxx2 = databiaoge.Rows(a1).Item(4)
            dxx3 = databiaoge.Rows(a1).Item(5)

            dxx4 = databiaoge.Rows(a1).Item(6)
            danxuanshitidaan = databiaoge.Rows(a1).Item(7)

            dsttp = databiaoge.Rows(a1).Item(8)

            danxuanListView.Items.Add(dstbh)
            danxuanListView.Items(a1).SubItems.Add(dsth)
            danxuanListView.Items(a1).SubItems.Add(danxuanshitineirong)
            danxuanListView.Items(a1).SubItems.Add(dxx1)
            danxuanListView.Items(a1).SubItems.Add(dxx2)
            danxuanListView.Items(a1).SubItems.Add(dxx3)
            danxuanListView.Items(a1).SubItems.Add(dxx4)

            danxuanListView.Items(a1).SubItems.Add(danxuanshitidaan)

            danxuanListView.Items(a1).SubItems.Add(dsttp)


        Next a1
        inputdatafile = ""
        ' The table is reloaded once more while the connection is still open; the count shown
        ' below is the one read before this reload.
        databiaoge.Reset()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
        datas.Close()


        danxuanneirongTextBox.Text = ""
        xuanxiangTextBox1.Text = ""
        xuanxiangTextBox2.Text = ""
        xuanxiangTextBox3.Text = ""
        xuanxiangTextBox4.Text = ""
        danxuanshitineirong = ""
        dxx1 = ""
        dxx2 = ""
        dxx3 = ""
        dxx4 = ""
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

        ' After a successful insert there is at least one row, so the index here is never
        ' negative.
        danxuanListView.EnsureVisible(danxuanshitizhs - 1)
        ' The other four tables are recounted so the total includes the new question.
        datas.Open()
        datacmd.CommandText = "select * from panduanguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        panduanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()


        datas.Open()
        datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()
        datas.Open()
        datacmd.CommandText = "select * from mingcijieshiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()
        datas.Open()
        datacmd.CommandText = "select * from wendashitiguanlitiku"
        datacmd.Connection = datas
        dataada.SelectCommand = datacmd
        tikuzhongliangbiaoge.Reset()
        dataada.Fill(tikuzhongliangbiaoge)
        wendashitizhs = tikuzhongliangbiaoge.Rows.Count()
        datas.Close()

        tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
        tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        ' Form1 shows the same total, so its label is updated too.
        Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
    End Sub

    ''' <summary>
    ''' The answer is stored as the option's text at the moment of the click, not as an option
    ''' number: if option 2 reads "Beijing", the answer becomes "Beijing". Editing that option's
    ''' text afterwards does not change the answer unless the button is clicked again.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        danxuanshitidaan = xuanxiangTextBox1.Text
        shitidaanLabel.Text = "试题答案:" & danxuanshitidaan
    End Sub


    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        danxuanshitidaan = xuanxiangTextBox2.Text
        shitidaanLabel.Text = "试题答案:" & danxuanshitidaan
    End Sub

    Private Sub RadioButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        danxuanshitidaan = xuanxiangTextBox3.Text
        shitidaanLabel.Text = "试题答案:" & danxuanshitidaan
    End Sub

    Private Sub RadioButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        danxuanshitidaan = xuanxiangTextBox4.Text
        shitidaanLabel.Text = "试题答案:" & danxuanshitidaan
    End Sub

    ''' <summary>
    ''' Clears the text boxes and their shared copies but leaves the radio buttons and
    ''' danxuanshitidaan alone, so an answer chosen earlier still applies to the next add while its
    ''' button stays checked.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        danxuanneirongTextBox.Text = ""
        xuanxiangTextBox1.Text = ""
        xuanxiangTextBox2.Text = ""
        xuanxiangTextBox3.Text = ""
        xuanxiangTextBox4.Text = ""
        danxuanshitineirong = ""
        dxx1 = ""
        dxx2 = ""
        dxx3 = ""
        dxx4 = ""
    End Sub

    ''' <summary>
    ''' Deletes every row of the single-choice table after a Yes answer and empties the list; No or
    ''' Cancel change nothing.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        Dim tips As MsgBoxResult
        tips = MsgBox("您确定要全部删除题库的内容吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示")
        If tips = MsgBoxResult.Yes Then
            datas.Open()
            datacmd.CommandText = "DELETE * from danxuanguanlitiku "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Reset()

            ' The adapter's Fill executes the DELETE as its select command; the statement returns
            ' no rows, so databiaoge ends up empty.
            dataada.Fill(databiaoge)
            shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
            datas.Close()
            danxuanListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            danxuanshitizhs = 0
            MsgBox("删除完毕", , "结果提示")

        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected row, then renumbers the remaining rows 1 to n in both 编号 and 题号 so that
    ''' numbering by row count on the next add stays consistent, and finally reloads the list and
    ''' the bank total.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click

        If dangqianxuandingzhuangtai = False Then
            MsgBox("请先指定要删除的内容", , "提示")
            Exit Sub
        End If
        Dim tips As MsgBoxResult
        tips = MsgBox("你确定要删除指定内容吗?", MsgBoxStyle.YesNoCancel, "提示")
        If tips = MsgBoxResult.Yes Then
            '删除数据库中的该条记录
            datas.Open()
            ' The row is found by the 编号 of the selected data row.
            datacmd.CommandText = "delete from danxuanguanlitiku where 编号='" & databiaoge.Rows(dangqianxuandinghang).Item(0) & "' "
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            danxuanshitizhs = databiaoge.Rows.Count()

            ' Renumbers by position: if rows numbered 1, 2, 3, 4 had row 2 deleted, the rows read
            ' 1, 3, 4 and become 1, 2, 3, each update matching its row by the old number.
            For dangqianhang = 0 To danxuanshitizhs - 1
                dstbh = databiaoge.Rows(dangqianhang).Item(0)
                datacmd.CommandText = "update danxuanguanlitiku set 编号='" & dangqianhang + 1 & "' where 编号='" & dstbh & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                ' Fill runs the update statement again as its select command; it returns no rows,
                ' so databiaoge keeps the values read before the loop and Rows(dangqianhang) still
                ' gives the old numbers.
                dataada.Fill(databiaoge)
                danxuanshitizhs = databiaoge.Rows.Count()

                dsth = databiaoge.Rows(dangqianhang).Item(1)
                ' 题号 is renumbered the same way, matching rows by their old 题号.
                datacmd.CommandText = "update danxuanguanlitiku set 题号='" & dangqianhang + 1 & "' where 题号='" & dsth & "'"
                datacmd.Connection = datas
                dataada.SelectCommand = datacmd
                datacmd.ExecuteNonQuery()
                dataada.Fill(databiaoge)
                danxuanshitizhs = databiaoge.Rows.Count()

            Next dangqianhang

            '程序自动更新
            databiaoge.Clear()
            datacmd.CommandText = "select * from danxuanguanlitiku"
            dataada.SelectCommand = datacmd
            dataada.Fill(databiaoge)
            danxuanshitizhs = databiaoge.Rows.Count()
            shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
            danxuanListView.Items.Clear()
            dangqianxuandingzhuangtai = False

            ' The list is rebuilt from the renumbered rows, so it shows the new 编号 and 题号.
            For a1 = 0 To danxuanshitizhs - 1
                dstbh = databiaoge.Rows(a1).Item(0)
                dsth = databiaoge.Rows(a1).Item(1)
                danxuanshitineirong = databiaoge.Rows(a1).Item(2)
                dxx1 = databiaoge.Rows(a1).Item(3)
                dxx2 = databiaoge.Rows(a1).Item(4)
                dxx3 = databiaoge.Rows(a1).Item(5)

                dxx4 = databiaoge.Rows(a1).Item(6)
                danxuanshitidaan = databiaoge.Rows(a1).Item(7)

                dsttp = databiaoge.Rows(a1).Item(8)

                danxuanListView.Items.Add(dstbh)
                danxuanListView.Items(a1).SubItems.Add(dsth)
                danxuanListView.Items(a1).SubItems.Add(danxuanshitineirong)
                danxuanListView.Items(a1).SubItems.Add(dxx1)
                danxuanListView.Items(a1).SubItems.Add(dxx2)
                danxuanListView.Items(a1).SubItems.Add(dxx3)
                danxuanListView.Items(a1).SubItems.Add(dxx4)

                danxuanListView.Items(a1).SubItems.Add(danxuanshitidaan)

                danxuanListView.Items(a1).SubItems.Add(dsttp)


            Next a1
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from panduanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            panduanshitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()

            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        End If

    End Sub

    ''' <summary>
    ''' Loads the clicked row into the text boxes and shared variables and marks it as the selection
    ''' used by edit and delete.
    ''' </summary>
    Private Sub danxuanListView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles danxuanListView.Click
        ' The focused item's index is used directly as the databiaoge row index, which holds
        ' because the list is built in row order.
        dangqianxuandinghang = danxuanListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        ' Positions 0 and 1 give the 编号 and 题号 that the edit handler uses to find and rewrite this
        ' row.
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        danxuanshitineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        dxx1 = databiaoge.Rows(dangqianxuandinghang).Item(3)
        dxx2 = databiaoge.Rows(dangqianxuandinghang).Item(4)
        dxx3 = databiaoge.Rows(dangqianxuandinghang).Item(5)
        dxx4 = databiaoge.Rows(dangqianxuandinghang).Item(6)
        danxuanshitidaan = databiaoge.Rows(dangqianxuandinghang).Item(7)

        dsttp = databiaoge.Rows(dangqianxuandinghang).Item(8)

        danxuanneirongTextBox.Text = danxuanshitineirong
        xuanxiangTextBox1.Text = dxx1
        xuanxiangTextBox2.Text = dxx2
        xuanxiangTextBox3.Text = dxx3
        xuanxiangTextBox4.Text = dxx4
        ' The radio buttons and answer label are cleared, but danxuanshitidaan keeps the row's
        ' stored answer, so an edit saves that answer unless another button is clicked.
        shitidaanLabel.Text = "试题答案:"
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False

    End Sub

    ''' <summary>
    ''' Updates the row whose 编号 is in dstbh, so a row must be selected first. Every list rebuild
    ''' clears the selection, since it leaves dstbh on the last row.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If dangqianxuandingzhuangtai = False Then MsgBox("请先指定要修改的内容", , "提示") : Exit Sub
        danxuanshitineirong = danxuanneirongTextBox.Text
        dxx1 = xuanxiangTextBox1.Text
        dxx2 = xuanxiangTextBox2.Text
        dxx3 = xuanxiangTextBox3.Text
        dxx4 = xuanxiangTextBox4.Text
        datas.Open()
        ' The WHERE clause and the new 编号 and 题号 all use the selected row's own values, so the
        ' numbering is unchanged; the picture column is not written and keeps its stored value.
        ' The six ? markers are filled in the order of the parameters below.
        datacmd.CommandText = "update danxuanguanlitiku set 编号='" & dstbh & "',题号='" & dsth & "',试题内容=?,试题选项1=?,试题选项2=?,试题选项3=?,试题选项4=?,试题答案=? where 编号='" & dstbh & "'"
        datacmd.Parameters.Clear()
        datacmd.Parameters.AddWithValue("@p1", danxuanshitineirong)
        datacmd.Parameters.AddWithValue("@p2", dxx1)
        datacmd.Parameters.AddWithValue("@p3", dxx2)
        datacmd.Parameters.AddWithValue("@p4", dxx3)
        datacmd.Parameters.AddWithValue("@p5", dxx4)
        datacmd.Parameters.AddWithValue("@p6", If(danxuanshitidaan, ""))
        datacmd.Connection = datas
        datacmd.ExecuteNonQuery()
        datacmd.Parameters.Clear()
        databiaoge.Clear()
        datacmd.CommandText = "select * from danxuanguanlitiku"
        dataada.SelectCommand = datacmd
        dataada.Fill(databiaoge)
        danxuanshitizhs = databiaoge.Rows.Count()
        shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
        danxuanListView.Items.Clear()
        dangqianxuandingzhuangtai = False

        For a1 = 0 To danxuanshitizhs - 1
            dstbh = databiaoge.Rows(a1).Item(0)
            dsth = databiaoge.Rows(a1).Item(1)
            danxuanshitineirong = databiaoge.Rows(a1).Item(2)
            dxx1 = databiaoge.Rows(a1).Item(3)
            dxx2 = databiaoge.Rows(a1).Item(4)
            dxx3 = databiaoge.Rows(a1).Item(5)

            dxx4 = databiaoge.Rows(a1).Item(6)
            danxuanshitidaan = databiaoge.Rows(a1).Item(7)

            dsttp = databiaoge.Rows(a1).Item(8)

            danxuanListView.Items.Add(dstbh)
            danxuanListView.Items(a1).SubItems.Add(dsth)
            danxuanListView.Items(a1).SubItems.Add(danxuanshitineirong)
            danxuanListView.Items(a1).SubItems.Add(dxx1)
            danxuanListView.Items(a1).SubItems.Add(dxx2)
            danxuanListView.Items(a1).SubItems.Add(dxx3)
            danxuanListView.Items(a1).SubItems.Add(dxx4)

            danxuanListView.Items(a1).SubItems.Add(danxuanshitidaan)

            danxuanListView.Items(a1).SubItems.Add(dsttp)


        Next a1
        datas.Close()
        ' Editing does not change the row count, so the edited row's index is still valid for
        ' scrolling.
        danxuanListView.EnsureVisible(dangqianxuandinghang)
    End Sub

    ''' <summary>
    ''' Does the same as a single click, so a double click also selects the row for edit or delete.
    ''' </summary>
    Private Sub danxuanListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles danxuanListView.DoubleClick
        dangqianxuandinghang = danxuanListView.FocusedItem.Index
        dangqianxuandingzhuangtai = True
        dstbh = databiaoge.Rows(dangqianxuandinghang).Item(0)
        dsth = databiaoge.Rows(dangqianxuandinghang).Item(1)
        danxuanshitineirong = databiaoge.Rows(dangqianxuandinghang).Item(2)
        dxx1 = databiaoge.Rows(dangqianxuandinghang).Item(3)
        dxx2 = databiaoge.Rows(dangqianxuandinghang).Item(4)
        dxx3 = databiaoge.Rows(dangqianxuandinghang).Item(5)
        dxx4 = databiaoge.Rows(dangqianxuandinghang).Item(6)
        danxuanshitidaan = databiaoge.Rows(dangqianxuandinghang).Item(7)

        dsttp = databiaoge.Rows(dangqianxuandinghang).Item(8)

        danxuanneirongTextBox.Text = danxuanshitineirong
        xuanxiangTextBox1.Text = dxx1
        xuanxiangTextBox2.Text = dxx2
        xuanxiangTextBox3.Text = dxx3
        xuanxiangTextBox4.Text = dxx4
        shitidaanLabel.Text = "试题答案:"
        RadioButton1.Checked = False
        RadioButton2.Checked = False
        RadioButton3.Checked = False
        RadioButton4.Checked = False


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The guard keeps EnsureVisible from being called with an index into an empty list.
        If danxuanshitizhs > 0 Then danxuanListView.EnsureVisible(0)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If danxuanshitizhs > 0 Then danxuanListView.EnsureVisible(danxuanshitizhs - 1)
    End Sub

    ''' <summary>
    ''' Deletes all single-choice rows after a confirmation, but refuses when the loaded count is
    ''' already zero; afterwards it recounts the other tables so the totals here and on Form1 drop
    ''' by the deleted rows.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If danxuanshitizhs = 0 Then
            MsgBox("没有任何单选试题记录", , "友情提示")
            Exit Sub
        End If
        Dim tips As MsgBoxResult
        tips = MsgBox("您确定要删除全部试题的记录吗？将不可恢复", MsgBoxStyle.YesNoCancel, "删除提示")
        If tips = MsgBoxResult.Yes Then
            datas.Open()
            datacmd.CommandText = "DELETE * from danxuanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            databiaoge.Reset()
            ' Fill executes the DELETE and reads no rows back, so the count it leaves is 0 before
            ' the label is set.
            dataada.Fill(databiaoge)
            danxuanshitizhs = databiaoge.Rows.Count()
            shitishuliangLabel.Text = "试题数量:" & danxuanshitizhs & "题"
            datas.Close()
            danxuanListView.Items.Clear()
            dangqianxuandingzhuangtai = False
            danxuanshitizhs = 0
            MsgBox("删除完毕", , "结果提示")
            datas.Open()
            datacmd.CommandText = "select * from panduanguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            panduanshitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()


            datas.Open()
            datacmd.CommandText = "select * from duoxiangxuanzheshitiguanli"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            duoxuanshitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from mingcijieshiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            mingcijieshizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()
            datas.Open()
            datacmd.CommandText = "select * from wendashitiguanlitiku"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            tikuzhongliangbiaoge.Reset()
            dataada.Fill(tikuzhongliangbiaoge)
            wendashitizhs = tikuzhongliangbiaoge.Rows.Count()
            datas.Close()

            tikuzhs = panduanshitizhs + danxuanshitizhs + duoxuanshitizhs + mingcijieshizhs + wendashitizhs
            tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
            Form1.tikuzhongliangLabel.Text = "题库总量:" & tikuzhs & "题"
        End If
    End Sub
End Class
