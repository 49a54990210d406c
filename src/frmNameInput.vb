Public Class frmNameInput

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Every name is printed by the story and the records, so none may be left empty.
        If TextBox1.Text = "" Or TextBox2.Text = "" Or TextBox3.Text = "" Then Exit Sub
        BPcode.myMyouji = TextBox1.Text
        BPcode.myNamae = TextBox2.Text
        BPcode.ProductionName = TextBox3.Text
        Me.Close()
    End Sub
End Class
