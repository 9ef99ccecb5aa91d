' Pausing and resuming switch both timers off or on together and swap which of the pause, continue
' and stop buttons can be clicked, so the two handlers alternate.
Partial Public Class Form1
    Private Sub zantingkaoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zantingkaoshiButton.Click '处理暂停考试按钮点击事件
        Me.xianzaishijianTimer1.Enabled = False  '暂停当前时间计时器
        Me.kaoshijishiTimer1.Enabled = False    ' 暂停考试用时计时器
        Me.zantingkaoshiButton.Enabled = False  '暂停考试按钮不可用
        Me.jixukaoshiButton.Enabled = True  '继续考试按钮可用
        ' Stop can be clicked only while paused; the continue handler disables it again.
        Me.tingzhikaoshiButton.Enabled = True   '停止考试按钮可用
        Me.kaoshizhuangtaiLabel.Text = ("考试状态:暂停考试")   '修改考试状态标签内容
    End Sub

    Private Sub jixukaoshiButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jixukaoshiButton.Click    '处理继续考试按钮点击事件
        ' Both timers restart together, mirroring the pause handler, so neither runs without the
        ' other.
        Me.xianzaishijianTimer1.Enabled = True  '启动当前时间计时器
        Me.kaoshijishiTimer1.Enabled = True '启动考试用时计时器
        Me.jixukaoshiButton.Enabled = False '继续考试按钮不可用
        Me.zantingkaoshiButton.Enabled = True   '暂停考试按钮可用
        Me.tingzhikaoshiButton.Enabled = False  '停止考试按钮不可用
        Me.kaoshizhuangtaiLabel.Text = ("考试状态:继续考试")   '修改考试状态标签内容
    End Sub

End Class
