Public Class titleForm

    Private Sub titleForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SaveGame writes Y and the true ending blanks it, so つづきから is offered only while a save exists.
        Button2.Enabled = GetSetting("ANSoft", "BigProducer", "Y", "") <> ""
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        BPcode.ContinueMode = 0
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        BPcode.ContinueMode = 1
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        BPcode.showHighScore()
    End Sub
End Class
