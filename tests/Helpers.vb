Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a fresh tiku.mdb in a new working folder, reading and seeding it, clicking,
''' pumping the message loop, and answering the message boxes that the program shows.
''' </summary>
Public Module Helpers

    ''' <summary>
    ''' Closes what an earlier test left open, gives the program the shared state of a new process,
    ''' and makes a new working folder holding tiku.mdb made from tiku.sql, with the browser
    ''' stand-in on PATH.
    ''' </summary>
    Public Function FreshDatabase() As String
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Dispose()
        Next
        datas.Close()
        For Each field As FieldInfo In GetType(Form1).Assembly.GetType("教育考试复习助理.Module1").GetFields()
            If field.FieldType Is GetType(DataTable) Then
                field.SetValue(Nothing, New DataTable)
            ElseIf field.FieldType.IsValueType Then
                field.SetValue(Nothing, Activator.CreateInstance(field.FieldType))
            ElseIf field.FieldType Is GetType(String) Then
                field.SetValue(Nothing, Nothing)
            End If
        Next
        Dim folder As String = Path.Combine(Path.GetTempPath(), "tiku-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Exec(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tiku.sql")))
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(stubs) Then
            Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Return folder
    End Function

    ''' <summary>Runs SQL on tiku.mdb in the working folder, with ? values bound in order.</summary>
    Public Sub Exec(sql As String, ParamArray values() As Object)
        Using c As New SqliteConnection("Data Source=tiku.mdb"), cmd As New SqliteCommand(sql, c)
            c.Open()
            For Each v As Object In values
                cmd.Parameters.Add(New SqliteParameter With {.Value = v})
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Rows(sql As String) As DataTable
        Dim table As New DataTable
        Using c As New SqliteConnection("Data Source=tiku.mdb"), ada As New SqliteDataAdapter(sql, c)
            ada.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>The first column of the rows, as text.</summary>
    Public Function Values(sql As String) As List(Of String)
        Return Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToList()
    End Function

    ''' <summary>
    ''' Three (or last) questions of each kind: 判断题i (正确 for odd i), 单选题i (options Ai to Di,
    ''' right Bi), 多选题i (options Ai to Di, right Ai and Ci), 名词i and 问答i (answers 名词答案i, 问答答案i).
    ''' </summary>
    Public Sub SeedQuestions(Optional last As Integer = 3)
        For i As Integer = 1 To last
            Exec("insert into panduanguanlitiku values(?,?,?,?)", i, i, "判断题" & i, If(i Mod 2 = 1, "正确", "错误"))
            Exec("insert into danxuanguanlitiku values(?,?,?,?,?,?,?,?,?)", i, i, "单选题" & i, "A" & i, "B" & i, "C" & i, "D" & i, "B" & i, " ")
            Exec("insert into duoxiangxuanzheshitiguanli values(?,?,?,?,?,?,?,?,?,?,?,?)", i, i, "多选题" & i, "A" & i, "B" & i, "C" & i, "D" & i, "A" & i, "", "C" & i, "", 2)
            Exec("insert into mingcijieshiguanlitiku values(?,?,?,?)", i, i, "名词" & i, "名词答案" & i)
            Exec("insert into wendashitiguanlitiku values(?,?,?,?)", i, i, "问答" & i, "问答答案" & i)
        Next
    End Sub

    ''' <summary>Recorded wrong questions of each kind, of questions 2 to last, for the 错题模式 reviews.</summary>
    Public Sub SeedWrongQuestions(Optional last As Integer = 3)
        For i As Integer = 2 To last
            Exec("insert into panduanticuotijilu values(?,?,?,?,?,'t')", i - 1, i, "判断题" & i, If(i = 2, "正确", "错误"), If(i = 2, "错误", "正确"))
            Exec("insert into danxuanticuotijilu values(?,?,?,?,?,?,?,?,?,'t')", i - 1, i, "单选题" & i, "A" & i, "B" & i, "C" & i, "D" & i, "A" & i, "B" & i)
            Exec("insert into duoxiangxuanzhenticuotijilu values(?,?,?,?,?,?,?,'错误',?,'',?,'','t')", i - 1, i, "多选题" & i, "A" & i, "B" & i, "C" & i, "D" & i, "A" & i, "C" & i)
        Next
    End Sub

    ''' <summary>The main window as the program shows it: its default instance.</summary>
    Public Function MainWindow() As Form1
        Return Global.教育考试复习助理.My.MyProject.Forms.Form1
    End Function

    ''' <summary>Clicks a control as a user does; a check box toggles.</summary>
    Public Sub ClickOn(control As Control)
        If Not control.Enabled Then Throw New InvalidOperationException(control.Name & " is disabled")
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    Public Sub DoubleClickOn(control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Lets the message loop run (timers tick) for the given time.</summary>
    Public Sub Pump(milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

End Module

''' <summary>
''' While alive, answers each message box the program shows: with the next queued answer, else
''' with its first button (OK or Yes). Texts holds each box's message.
''' </summary>
Public Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private WithEvents timer As New Timer With {.Interval = 50, .Enabled = True}

    Public Sub New(ParamArray answers() As DialogResult)
        For Each a As DialogResult In answers
            Me.answers.Enqueue(a)
        Next
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name <> "MessageBoxForm" OrElse Not box.Visible Then Continue For
            Texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            Dim buttons As List(Of Button) = box.Controls.OfType(Of Button).Where(Function(b) b.Visible).ToList()
            Dim wanted As Button = buttons.First()
            If answers.Count > 0 Then
                Dim answer As DialogResult = answers.Dequeue()
                wanted = buttons.First(Function(b) b.Text.Replace("&", "") = answer.ToString())
            End If
            wanted.PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
