''' <summary>
''' The exam log: the usage log's window over table kaoshijilu.
''' </summary>
Public Class jiaoyukaoshifuxizhulikaoshijilu
    Inherits jiaoyukaoshifuxizhulishiyongjilu

    Public Sub New()
        biaoming = "kaoshijilu"
        Text = "考试记录"
    End Sub
End Class
