Public Class frmConcertMake
    ' Seats of the venues in ComboBox1's order. A price of at most 99,999 yen times 20,000 seats keeps
    ' GameLoop's Integer takings under 2,147,483,647.
    Private ReadOnly Seats() As Integer = {300, 1000, 5000, 20000}

    Private Sub frmConcertMake_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim Price As Integer
        ' An empty, zero, negative or unreadable price leaves ConPrice at 0, and GameLoop opens the dialog again.
        If Integer.TryParse(TextBox1.Text, Price) And Price > 0 Then BPcode.ConPrice = Price
        BPcode.ConScale = Seats(ComboBox1.SelectedIndex)
        Me.Close()
    End Sub
End Class
