''' <summary>
''' Turns the player's clicks into flags in BPcode that the game's waiting code reads. Each command
''' button stores its action code in NextAction, btnNext sets NextStep to move past the shown line,
''' and closing the window ends the whole process.
''' </summary>
Public Class MainForm

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        BPcode.NextAction = 1   '握手会
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        BPcode.NextAction = 2   'テレビ出演
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        BPcode.NextAction = 3   'ブログ更新
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        BPcode.NextAction = 4   'コンサート
    End Sub

    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        BPcode.NextAction = 5   'オフ/デート
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Button6 stores 7 and Button7 stores 6, so a button's number is not its action code; the
        ' tests press by button number.
        BPcode.NextAction = 7   '中間セーブ
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click
        BPcode.NextAction = 6   'タレントスカウト
    End Sub

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Only sets the flag; the code that is waiting sees it and goes on to the next line.
        BPcode.NextStep = True
    End Sub

    Private Sub MainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' GameLoop's wait would never stop without this window, so closing it ends the game.
        End
    End Sub
End Class
