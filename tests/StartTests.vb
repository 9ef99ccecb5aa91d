Imports System.Diagnostics

''' <summary>Job 1: the program's start, run as its own process, as a user starts it.</summary>
Public Class StartTests

    ''' <summary>
    ''' All output is read before WaitForExit, so a full output pipe cannot keep the child blocked
    ''' while this waits.
    ''' </summary>
    Private Shared Function Run(file As String, arguments As String) As String
        Using p As System.Diagnostics.Process = System.Diagnostics.Process.Start(New ProcessStartInfo(file, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    <Fact>
    Public Sub Start_EndsAtTheExpiryMessage_WithoutOpeningTheMainWindow()
        ' The child inherits this working folder and the PATH that FreshDatabase set.
        FreshDatabase()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "教育考试复习助理.exe")
        Dim info As New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False}
        ' MONO_IOMAP=all makes Mono match file paths without regard to case.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using program As System.Diagnostics.Process = System.Diagnostics.Process.Start(info)
            Dim window As String = Nothing
            ' The loop polls up to 120 times, 250 ms apart (about 30 seconds), listing every
            ' window with xdotool and keeping the first one named 警告.
            For i As Integer = 1 To 120
                window = Run("xdotool", "search --name .").Split(ChrW(10)).FirstOrDefault(Function(w) w <> "" AndAlso Run("xdotool", "getwindowname " & w) = "警告")
                If window IsNot Nothing Then Exit For
                Threading.Thread.Sleep(250)
            Next
            Assert.NotNull(window)
            ' Pressing Return answers the box, and the program must then exit within 20 seconds.
            Run("xdotool", "key --window " & window & " Return")
            Assert.True(program.WaitForExit(20000))
        End Using
        ' An empty use log shows that the main window's load never ran.
        Assert.Equal(0, Rows("select * from shiyongjilu").Rows.Count)
    End Sub
End Class
