' Button1's Click handler closes this form, ending its display.
Option Explicit On
Public Class kaoshichengji

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
