' Declares the form's menu items, labels, picture box, timer and answer controls, and on closing
' appends one row to the shiyongjilu table with the close time and a fixed event text, then closes
' the start form. The logging opens datas, fills shiyongjilubiaoge with the whole table to count
' its rows, inserts a row numbered from that count, and closes the connection in a Finally block.
Partial Public Class Form1
    Friend WithEvents guanggaoqidongjs As System.Windows.Forms.Timer
    Friend WithEvents MenuItem18 As System.Windows.Forms.MenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tianshuxianshiLabel As System.Windows.Forms.Label
    Friend WithEvents jiaoyukaomingchengLabel As System.Windows.Forms.Label
    Friend WithEvents MenuItem19 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem20 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem21 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem22 As System.Windows.Forms.MenuItem
    Friend WithEvents tikuzhongliangLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on each field is declared As New, so it gets its instance when the form object is
    ''' built; the fields above stay Nothing until assigned.
    ''' </summary>
    Friend WithEvents zhengqueRadioButton As New System.Windows.Forms.RadioButton
    Friend WithEvents cuowuRadioButton As New System.Windows.Forms.RadioButton
    Friend WithEvents cuotiliebiaoComboBox As New System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton1 As New System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As New System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As New System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As New System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As New System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As New System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As New System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As New System.Windows.Forms.CheckBox
    Friend WithEvents tijiaoButton As New System.Windows.Forms.Button
    Friend WithEvents panduancuotizhengqueRadioButton As New System.Windows.Forms.RadioButton
    Friend WithEvents panduancuoticuowuRadioButton As New System.Windows.Forms.RadioButton
    Friend WithEvents danxuanRadioButton1 As New System.Windows.Forms.RadioButton
    Friend WithEvents danxuanRadioButton2 As New System.Windows.Forms.RadioButton
    Friend WithEvents danxuanRadioButton3 As New System.Windows.Forms.RadioButton
    Friend WithEvents danxuanRadioButton4 As New System.Windows.Forms.RadioButton
    Friend WithEvents duoxuanCheckBox1 As New System.Windows.Forms.CheckBox
    Friend WithEvents duoxuanCheckBox2 As New System.Windows.Forms.CheckBox
    Friend WithEvents duoxuanCheckBox3 As New System.Windows.Forms.CheckBox
    Friend WithEvents duoxuanCheckBox4 As New System.Windows.Forms.CheckBox
    Friend WithEvents duoxuancuotitijiaoButton As New System.Windows.Forms.Button
    Friend WithEvents tihaoLabel As New System.Windows.Forms.Label

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


        ' The parts are joined without zero padding, so 9:05:03 becomes "9时5分3秒", not "09时05分03秒".
        jilushijian = Date.Now.Date.Year.ToString + "年" + Date.Now.Date.Month.ToString + "月" + Date.Now.Date.Day.ToString + "日" + Date.Now.Hour.ToString + "时" + Date.Now.Minute.ToString + "分" + Date.Now.Second.ToString + "秒"
        shijian = "退出软件"
        datas.Open()
        Try
            datacmd.CommandText = "select * from shiyongjilu"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            ' Clearing first matters because Fill adds to rows already in the table, which would
            ' inflate the count.
            shiyongjilubiaoge.Clear()
            dataada.Fill(shiyongjilubiaoge)
            shiyongjiluzhongshu = shiyongjilubiaoge.Rows.Count
            ' The new number is the current row count plus one, so 7 logged rows give 8.
            shiyongjilubianhao = shiyongjiluzhongshu + 1
            datacmd.CommandText = "insert into shiyongjilu(编号,记录时间,记录事件) values('" & shiyongjilubianhao & "','" & jilushijian & "','" & shijian & "')"
            datacmd.Connection = datas
            dataada.SelectCommand = datacmd
            datacmd.ExecuteNonQuery()

        Finally
            ' Runs even if the fill or insert throws; the exception still propagates, and then the
            ' start form is not closed.
            datas.Close()
        End Try

        My.Forms.start.Close()

    End Sub



End Class
