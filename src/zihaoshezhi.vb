Public Class zihaoshezhi
    Dim zihaodaxiaoindex As Integer
    Public datalianjie As New System.Data.OleDb.OleDbConnection
    Public datacmd As New System.Data.OleDb.OleDbCommand
    Public dataada As New System.Data.OleDb.OleDbDataAdapter
    Public databiaoge As New DataTable

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub zihaoshezhi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.zihaoxuanzeComboBox1.Size = New System.Drawing.Size(70, 20)


        ' The item order must match the Select Case below, which maps index 0 to size 5 through
        ' index 18 to size 23.
        Me.zihaoxuanzeComboBox1.Items.Add("5")
        Me.zihaoxuanzeComboBox1.Items.Add("6")
        Me.zihaoxuanzeComboBox1.Items.Add("7")
        Me.zihaoxuanzeComboBox1.Items.Add("8")
        Me.zihaoxuanzeComboBox1.Items.Add("9")
        Me.zihaoxuanzeComboBox1.Items.Add("10")
        Me.zihaoxuanzeComboBox1.Items.Add("11")
        Me.zihaoxuanzeComboBox1.Items.Add("12")
        Me.zihaoxuanzeComboBox1.Items.Add("13")
        Me.zihaoxuanzeComboBox1.Items.Add("14")
        Me.zihaoxuanzeComboBox1.Items.Add("15")
        Me.zihaoxuanzeComboBox1.Items.Add("16")
        Me.zihaoxuanzeComboBox1.Items.Add("17")
        Me.zihaoxuanzeComboBox1.Items.Add("18")
        Me.zihaoxuanzeComboBox1.Items.Add("19")
        Me.zihaoxuanzeComboBox1.Items.Add("20")
        Me.zihaoxuanzeComboBox1.Items.Add("21")
        Me.zihaoxuanzeComboBox1.Items.Add("22")
        Me.zihaoxuanzeComboBox1.Items.Add("23")


        ' CurDir is the process working directory, not the program folder, so tiku.mdb is found
        ' only if that directory holds it.
        datas.ConnectionString = ("Provider=Microsoft.ACE.OLEDB.12.0;data source= " & CurDir() & "\tiku.mdb")
        datas.Open()
        Try
            datacmd.CommandText = "select * from zihaoxinxishuju"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Clearing first keeps Rows(0) as the row just read if Fill runs again on this table.
            databiaoge.Clear()
            dataada.Fill(databiaoge)
        Finally
            datas.Close()
        End Try
        ' Columns are read by position from select *, so column 1 must be the font and column 2
        ' the size. An empty table makes Rows(0) throw.
        zihaoshezhiziti = databiaoge.Rows(0)(1)
        zihaoshezhizihao = databiaoge.Rows(0)(2)



        Me.morenzihaoLabel.Text = "默认字号:" & zihaoshezhizihao


    End Sub


    ''' <summary>
    ''' The size is the index plus 5; for example, index 7 previews and stores 12. Button1 saves the
    ''' size set here, so with no selection it keeps the value Load set.
    ''' </summary>
    Private Sub zihaoxuanzeComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zihaoxuanzeComboBox1.SelectedIndexChanged
        zihaodaxiaoindex = Me.zihaoxuanzeComboBox1.SelectedIndex
        Select Case zihaodaxiaoindex
            Case 0
                Me.zihaoyulanLabel.Font = New Font("", 5)
                Me.xuandingLabel.Text = "选定字号:5"
                zihaoshezhizihao = 5
            Case 1
                Me.zihaoyulanLabel.Font = New Font("", 6)
                Me.xuandingLabel.Text = "选定字号:6"
                zihaoshezhizihao = 6
            Case 2
                Me.zihaoyulanLabel.Font = New Font("", 7)
                Me.xuandingLabel.Text = "选定字号:7"
                zihaoshezhizihao = 7
            Case 3
                Me.zihaoyulanLabel.Font = New Font("", 8)
                Me.xuandingLabel.Text = "选定字号:8"
                zihaoshezhizihao = 8
            Case 4
                Me.zihaoyulanLabel.Font = New Font("", 9)
                Me.xuandingLabel.Text = "选定字号:9"
                zihaoshezhizihao = 9
            Case 5
                Me.zihaoyulanLabel.Font = New Font("", 10)
                Me.xuandingLabel.Text = "选定字号:10"
                zihaoshezhizihao = 10
            Case 6
                Me.zihaoyulanLabel.Font = New Font("", 11)
                Me.xuandingLabel.Text = "选定字号:11"
                zihaoshezhizihao = 11
            Case 7
                Me.zihaoyulanLabel.Font = New Font("", 12)
                Me.xuandingLabel.Text = "选定字号:12"
                zihaoshezhizihao = 12
            Case 8
                Me.zihaoyulanLabel.Font = New Font("", 13)
                Me.xuandingLabel.Text = "选定字号:13"
                zihaoshezhizihao = 13

            Case 9
                Me.zihaoyulanLabel.Font = New Font("", 14)
                Me.xuandingLabel.Text = "选定字号:14"
                zihaoshezhizihao = 14

            Case 10
                Me.zihaoyulanLabel.Font = New Font("", 15)
                Me.xuandingLabel.Text = "选定字号:15"
                zihaoshezhizihao = 15

            Case 11
                Me.zihaoyulanLabel.Font = New Font("", 16)
                Me.xuandingLabel.Text = "选定字号:16"
                zihaoshezhizihao = 16


            Case 12
                Me.zihaoyulanLabel.Font = New Font("", 17)
                Me.xuandingLabel.Text = "选定字号:17"
                zihaoshezhizihao = 17


            Case 13
                Me.zihaoyulanLabel.Font = New Font("", 18)
                Me.xuandingLabel.Text = "选定字号:18"
                zihaoshezhizihao = 18

            Case 14
                Me.zihaoyulanLabel.Font = New Font("", 19)
                Me.xuandingLabel.Text = "选定字号:19"
                zihaoshezhizihao = 19

            Case 15
                Me.zihaoyulanLabel.Font = New Font("", 20)
                Me.xuandingLabel.Text = "选定字号:20"
                zihaoshezhizihao = 20

            Case 16
                Me.zihaoyulanLabel.Font = New Font("", 21)
                Me.xuandingLabel.Text = "选定字号:21"
                zihaoshezhizihao = 21


            Case 17
                Me.zihaoyulanLabel.Font = New Font("", 22)
                Me.xuandingLabel.Text = "选定字号:22"
                zihaoshezhizihao = 22


            Case 18
                Me.zihaoyulanLabel.Font = New Font("", 23)
                Me.xuandingLabel.Text = "选定字号:23"
                zihaoshezhizihao = 23

        End Select
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        datas.Open()
        Try
            zihaoshezhibianhao = 1
            ' OleDb binds ? placeholders by position, not by name, so the three AddWithValue calls
            ' must stay in 编号, 字体, 字号 order. With no WHERE clause every row is updated, and Load reads
            ' only the first.
            datacmd.CommandText = "update zihaoxinxishuju set 编号=?,字体=?,字号=?"
            ' datacmd is shared with Load and Button2, so leftover parameters are cleared before these
            ' are added.
            datacmd.Parameters.Clear()
            datacmd.Parameters.AddWithValue("编号", CStr(zihaoshezhibianhao))
            datacmd.Parameters.AddWithValue("字体", If(zihaoshezhiziti, ""))
            ' The size is stored as text, like the quoted '9' that Button2 writes.
            datacmd.Parameters.AddWithValue("字号", CStr(zihaoshezhizihao))

            datacmd.Connection = datas
            datacmd.ExecuteNonQuery() '更新数据时用到，插入行时也用到
            datacmd.Parameters.Clear()
            dataada.SelectCommand = datacmd
        Finally
            datas.Close()
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        datas.Open()
        Try
            zihaoshezhibianhao = 1
            ' This only rewrites the database; the preview, both labels and the in-memory size keep
            ' their current values.
            datacmd.CommandText = "update zihaoxinxishuju set 编号='" & zihaoshezhibianhao & "',字体='宋体',字号='9'"
            datacmd.Connection = datas
            datacmd.ExecuteNonQuery() '更新数据时用到，插入行时也用到
            dataada.SelectCommand = datacmd
        Finally
            datas.Close()
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
