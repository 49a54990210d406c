''' <summary>
''' Prompts for a name and passes it back through BPcode.InName as the form closes, storing a fixed
''' cancel marker instead when the second button closes it.
''' </summary>
Public Class frmEmp

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        BPcode.InName = TextBox1.Text
        Me.Close()
    End Sub


    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Readers of InName tell a cancel from a typed name only by this exact string.
        BPcode.InName = "*cancel*"
        Me.Close()
    End Sub

    Private Sub frmEmp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = ""
    End Sub
End Class
