Public Class demoForm

    Private Sub Next_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click, Label1.Click, MyBase.Click
        BPcode.NextStep = True
    End Sub

    Private Sub demoForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only the code closes the story with FClosemode set; the player's close ends the game,
        ' as nothing else would stop OPDTalk's wait.
        If Not BPcode.FClosemode Then End
    End Sub
End Class
