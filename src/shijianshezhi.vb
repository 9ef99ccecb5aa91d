''' <summary>
''' Keeps a single exam countdown record in the daoshutianshu table of tiku.mdb and shows how many
''' days remain until the exam. On load the first stored row fills the name box and labels. Picking
''' a date checks it against today and, when accepted, stores it as a "year.month.day" string in
''' shijiangeshi, which Button1 later saves. Button1 inserts only when the table is empty and then
''' pushes the result to labels on Form1, and Button4 deletes every row. All handlers share one
''' connection, command, adapter and DataTable, and each opens and closes the connection itself.
''' </summary>
Public Class shijianshezhi
    Dim dangqiannian As Integer
    Dim dangqianye As Integer
    Dim dangqianri As Integer
    Dim shengyutian As Integer
    Dim shijiangeshi As String
    ''' <summary>
    ''' databiaoge holds whatever the last Fill returned, and Button4 decides from it without
    ''' reading the table again.
    ''' </summary>
    Public datalianjie As New OleDb.OleDbConnection
    Public datacmd As New OleDb.OleDbCommand
    Public dataada As New OleDb.OleDbDataAdapter
    Public databiaoge As New DataTable
    Dim jiaoyukaoshibianhao As Integer
    Dim jiaoyukaoshizhs As Integer
    Private Sub shijianshezhi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Until a date is picked, the date to save is the one the picker shows.
        shijiangeshi = DateTimePicker1.Value.Year & "." & DateTimePicker1.Value.Month & "." & DateTimePicker1.Value.Day
        ' CurDir is read at load time, so the database is looked up in the process's current
        ' directory, which need not be the program's folder.
        datalianjie.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb"
        datalianjie.Open()
        datacmd.CommandText = "select * from daoshutianshu"
        datacmd.Connection = datalianjie
        dataada.SelectCommand = datacmd
        ' Fill appends to the rows already in the table, so it is cleared first to keep exactly
        ' the rows just read.
        databiaoge.Clear()
        dataada.Fill(databiaoge)
        datalianjie.Close()
        If databiaoge.Rows.Count = 0 Then
            julikaoshishijianLabel.Text = "距离考试时间:"
            Exit Sub
        End If
        If databiaoge.Rows.Count <> 0 Then
            ' Only row 0 is used; its column 1 is read as the exam name and its column 2 as the
            ' stored date string.
            jiaoyukaoshimingcheng = databiaoge.Rows(0).Item(1)
            jiaoyukaoshimingchengTextBox.Text = jiaoyukaoshimingcheng
            shijiangeshi = databiaoge.Rows(0).Item(2)
            jiaoyukaomingchengLabel.Text = "教育考试名称:" & jiaoyukaoshimingcheng
            ' DateDiff converts the string to a date and counts days from today, so a date ten
            ' days ahead shows 10 and a past date shows a negative number.
            julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)

            datalianjie.Close()
        End If
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

        dangqiannian = DateTimePicker1.Value.Year
        dangqianye = DateTimePicker1.Value.Month
        dangqianri = DateTimePicker1.Value.Day

        ' A rejected pick leaves shijiangeshi unchanged, so a later save still uses the previously
        ' accepted date.
        If dangqiannian < Now.Year Then
            xuandingkaoshishijianLabel.Text = "选定考试时间:年份错误"
            Exit Sub
        End If

        ' These checks are not exclusive, and a later match overwrites the label set by an earlier
        ' one. In the current year, an earlier month stays rejected, and the current month with
        ' today's day matches nothing, so the labels and shijiangeshi stay as they were.
        If dangqiannian = Now.Year Then
            If dangqianye < Now.Month Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:月份错误"
                julikaoshishijianLabel.Text = "距离考试时间:"

            End If
            If dangqianri < Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:日期错误"
                julikaoshishijianLabel.Text = "距离考试时间:"
            End If
            If dangqianye > Now.Month Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:"
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
            If dangqianye = Now.Month And dangqianri > Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:"
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
        End If

        ' This block also runs for later years, but there it only accepts days before or after
        ' today's day.
        If dangqianye > Now.Month Then
            If dangqianri > Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:"
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
            If dangqianri < Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:"
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
        End If

        If dangqiannian > Now.Year Then

            ' Together with the block above, every date in a later year is stored. An earlier or
            ' equal month is accepted here, and a later month with today's day is accepted through
            ' the Or.
            If dangqianye <= Now.Month Or dangqianri = Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
            If dangqianri < Now.Day Then
                xuandingkaoshishijianLabel.Text = "选定考试时间:" & dangqiannian & "年" & dangqianye & "月" & dangqianri & "日"
                shijiangeshi = dangqiannian & "." & dangqianye & "." & dangqianri
                julikaoshishijianLabel.Text = "距离考试时间:" & DateDiff("d", Today, shijiangeshi)
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If jiaoyukaoshimingchengTextBox.Text = "" Then
            MsgBox("教育考试名称没有输入", , "提示")
            Exit Sub
        End If
        datalianjie.Open()
        datacmd.CommandText = "select * from daoshutianshu"
        datacmd.Connection = datalianjie
        dataada.SelectCommand = datacmd
        databiaoge.Clear()
        dataada.Fill(databiaoge)
        datalianjie.Close()
        ' This is true whenever any row exists, which keeps the table at no more than one record.
        If databiaoge.Rows.Count = 1 Or databiaoge.Rows.Count <> 0 Then
            MsgBox("已经存在倒数天数计时方案，请删除后再添加", , "提示")
            Exit Sub
        End If
        datalianjie.Open()
        Try
            ' jiaoyukaoshizhs is never assigned in this class, so it stays 0 and the stored 编号 is 1.
            jiaoyukaoshibianhao = jiaoyukaoshizhs + 1
            jiaoyukaoshimingcheng = jiaoyukaoshimingchengTextBox.Text
            ' The name is bound to the positional ? parameter, while the number and the date are
            ' concatenated in as quoted text.
            datacmd.CommandText = "insert into daoshutianshu(编号,教育考试名称,教育考试时间) values('" & jiaoyukaoshibianhao & "',?,'" & shijiangeshi & "')"
            ' The command object is shared, so parameters left from an earlier use must be removed
            ' before binding.
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("?", jiaoyukaoshimingcheng)
            datacmd.Connection = datalianjie
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()
            datacmd.Parameters.Clear()
            datacmd.CommandText = "select * from daoshutianshu"
            datacmd.Connection = datalianjie
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            ' The connection is already open here, so Fill leaves it open and the Finally block
            ' closes it.
            dataada.Fill(databiaoge)


            jiaoyukaoshimingcheng = databiaoge.Rows(0).Item(1)
            ' The remaining days come from the date read back from the table, not from the picker.
            shengyutian = DateDiff("d", Today, databiaoge.Rows(0).Item(2))
            jiaoyukaomingchengLabel.Text = "教育考试名称:" & jiaoyukaoshimingcheng
            julikaoshishijianLabel.Text = "距离考试时间:" & shengyutian
            Form1.tianshuxianshiLabel.Text = shengyutian
            Form1.jiaoyukaomingchengLabel.Text = jiaoyukaoshimingcheng
        Finally
            ' The connection is closed even when the insert throws, but the exception still skips
            ' the success message.
            datalianjie.Close()
        End Try
        MsgBox("保存设置成功", , "提示")
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only the name box and the distance label are cleared. shijiangeshi and the stored row
        ' stay as they were.
        jiaoyukaoshimingchengTextBox.Text = ""
        julikaoshishijianLabel.Text = "距离考试时间:"
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If databiaoge.Rows.Count = 0 Then
            MsgBox("没有任何倒计时间数据", , "友情提示")
            Exit Sub
        End If
        If MsgBox("您确定要删除当前教育考试倒计时间吗?将无法恢复!", vbYesNo, "提示") = vbYes Then
            datalianjie.Open()
            ' The delete runs through Fill, which returns no rows, so after the Clear above the
            ' table is empty and the success branch runs.
            datacmd.CommandText = "delete * from daoshutianshu"
            datacmd.Connection = datalianjie
            dataada.SelectCommand = datacmd
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            If databiaoge.Rows.Count = 0 Then
                datalianjie.Close()
                julikaoshishijianLabel.Text = "距离考试时间:"
                MsgBox("删除设置成功，您现在可以输入新的教育考试倒计时间了", , "提示")
            End If
        End If
    End Sub
End Class
