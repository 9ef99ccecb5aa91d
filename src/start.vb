' Runs the start window. On load it requires a 64-bit process, then reads every row of the
' panduanguanlitiku table from tiku.mdb in the current directory into databiaoge through the ACE
' OLE DB provider. If opening fails with InvalidOperationException, it probes Office registry keys
' under HKEY_CURRENT_USER to choose an install message, then ends the program. After a year check
' and the background image, Timer1 counts ticks and on the third hides this window and shows
' Form1.
Imports System.Data.OleDb
Imports Microsoft.Win32

Public Class start
    ''' <summary>
    ''' Counts Timer1 ticks since load; reset to zero when the timer is enabled.
    ''' </summary>
    Dim qidongjs As Integer '定义全局变量
    ''' <summary>
    ''' Pointer size in bits of the running process: 8 bytes times 8 gives 64, and 4 bytes gives 32.
    ''' </summary>
    Dim chaozuoxitongweishu As Integer '定义全局变量
    Public caozuoxitongbanben As String
    Public officever As String
    ''' <summary>
    ''' Reused by each registry probe in the catch block; each opened key is closed before the
    ''' program ends.
    ''' </summary>
    Public rk As RegistryKey '注册表有关
    Public key As String
    Public kvalue As String
    Dim datalianjie As New OleDbConnection '全局变量，数据库连接
    Dim datamingling As New OleDbCommand '全局变量，数据库命令
    Dim dataduqu As OleDbDataReader '全局变量，数据库读取
    Dim dataada As New OleDbDataAdapter
    Public datazhonghangshu As Integer '让所有窗体可用。表格总行数。

    ''’窗口加载时，进行一些操作''''
    Private Sub start_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ''''''判断操作系统版本
        chaozuoxitongweishu = System.Runtime.InteropServices.Marshal.SizeOf(IntPtr.Zero) * 8
        ' Only 32 ends the program; 64 falls through to the database load.
        Select Case chaozuoxitongweishu
            Case 32
                MsgBox("不支持当前使用的32位操作系统，请使用64位操作系统")
                ' The program ends here, so the main window never opens.
                End
            Case 64

        End Select

        Try
            ' CurDir() is the process working directory, so tiku.mdb and start.jpg are looked up
            ' there, not necessarily beside the executable.
            datalianjie.ConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;data source=" & CurDir() & "\tiku.mdb"
            datamingling.Connection = datalianjie
            datalianjie.Open()
            datamingling.CommandText = "select * from panduanguanlitiku"
            dataada.SelectCommand = datamingling
            ' Clearing first keeps a repeated load from appending duplicate rows.
            databiaoge.Clear()
            dataada.Fill(databiaoge)
            ' Public so other forms can read the question count.
            datazhonghangshu = databiaoge.Rows.Count
            ' Closes the connection once the rows are copied into databiaoge, so the table is used
            ' offline afterwards.
            datalianjie.Close()
        Catch ex As InvalidOperationException
            '1.定位Microsoft Office主键
            kvalue = ""
            key = "Software\\Microsoft\\Office\\11.0\\Common"
            rk = Registry.CurrentUser.OpenSubKey(key)
            ' OpenSubKey returns Nothing when the key is absent, so each branch runs only when
            ' that Office version left its key.
            If Not rk Is Nothing Then
                kvalue = rk.GetValue("InstallRoot")
                rk.Close()
                officever = "Office2003"
                MsgBox("不支持Office2003,请使用Office2010及以上版本Office或直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            '2.定位Microsoft Office主键
            kvalue = ""
            key = "Software\Microsoft\Office\12.0\Word\Options"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If Not rk Is Nothing Then
                kvalue = rk.GetValue("PROGRAMDIR")
                rk.Close()
                officever = "Office2007"
                MsgBox("不支持Office2007,请使用Office2010及以上版本Office或直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            '3.定位Microsoft Office主键
            kvalue = ""
            key = "Software\Microsoft\Office\14.0\Word\Options\"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If Not rk Is Nothing Then
                kvalue = rk.GetValue("PROGRAMDIR") '默认值为"",有值的情况下，为路径
                rk.Close()
                MsgBox("请安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            ' rk still holds the result of the 14.0 lookup, so a missing 14.0 Word options key
            ' ends the program with the no-Office message.
            If rk Is Nothing Then
                MsgBox("没有安装Office,请使用Office2010及以上版本Office或直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            '4.定位Microsoft Office主键
            kvalue = ""
            key = "Software\Microsoft\Office\15.0\Word\Options\"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If Not rk Is Nothing Then
                kvalue = rk.GetValue("PROGRAMDIR")
                rk.Close()
                MsgBox("安装有Office2013,请安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            If rk Is Nothing Then
                MsgBox("没有安装Office,请使用Office2010及以上版本Office或直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If

            '1.定位Microsoft Office主键
            kvalue = ""
            key = "Software\\Microsoft\\Office\\11.0\\Common"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If rk Is Nothing Then
                officever = "Office2003"
            End If
            '2.定位Microsoft Office主键
            kvalue = ""
            key = "Software\\Microsoft\\Office\\12.0\\Common"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If rk Is Nothing Then
                officever = "Office2007"
            End If
            '3.定位Microsoft Office主键
            kvalue = ""
            key = "Software\Microsoft\Office\14.0\Word\Options\"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If rk Is Nothing Then
                MsgBox("没有安装Office,请直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            '4.定位Microsoft Office主键
            kvalue = ""
            key = "Software\Microsoft\Office\15.0\Word\Options\"
            rk = Registry.CurrentUser.OpenSubKey(key)
            If rk Is Nothing Then
                MsgBox("没有安装Office,请直接安装64位MicrosoftAccess2010数据库引擎组件")
                End
            End If
            Select Case officever
                Case officever = "Office2003"
                    MsgBox("没有安装Office,请使用Office2010及以上版本Office或安装64位MicrosoftAccess2010数据库引擎组件")
                    End
                Case officever = "Office2007"
                    MsgBox("没有安装Office,请使用Office2010及以上版本Office或安装64位MicrosoftAccess2010数据库引擎组件")
                    End
                Case Else

            End Select

        End Try

        ' The program continues only when the current year equals the hard-coded year; any other
        ' year shows the update warning and ends.
        If Now.Year <> 2019 Then
            MsgBox("请更新教育考试复习助理后再使用", , "警告")
            End
        End If
        '下面几行代码用来设置窗体的背景图片
        Dim path As String = CurDir()
        ' Image.FromFile throws if start.jpg is missing, and nothing here catches it.
        BackgroundImage = Image.FromFile(path & "\start.jpg")

        Timer1.Enabled = True
        qidongjs = 0
    End Sub
    ''' <summary>
    ''' Each tick advances qidongjs; the third one switches to the main form.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        qidongjs = qidongjs + 1
        If qidongjs = 3 Then
            ' Stopping the timer first keeps later ticks from reaching the switch again.
            Timer1.Enabled = False
            ' Hiding rather than closing keeps this instance and its public fields, such as
            ' datazhonghangshu, alive for other forms.
            Me.Hide()
            Form1.Show()
        End If
    End Sub
End Class
