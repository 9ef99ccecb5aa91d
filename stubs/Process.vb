' Stand-in for System.Diagnostics.Process.Start(url), compiled into the program off Windows.
' Mono 6.8 finds xdg-open for a URL but then gives up without running it, so no URL reaches the
' browser. This class, in the program's own namespace, wins over System.Diagnostics.Process in
' the program's files and hands each URL to the xdg-open on PATH (stubs/xdg-open, the browser
' stand-in).
Friend Class Process
    Public Shared Sub Start(url As String)
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & url & """") With {.UseShellExecute = False}).WaitForExit()
    End Sub
End Class
