''' <summary>
''' Stand-in for the splash form of the outside ANSoftDemoDotNet library, which can't be had here:
''' a plain window that shows the year given to SetYear for a moment when it is shown.
''' </summary>
Public Class ANSoftDemoForm
    Inherits Form

    Private ReadOnly lblYear As New Label()

    Public Sub New()
        Text = "ANSoft"
        ClientSize = New System.Drawing.Size(320, 120)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        lblYear.Dock = DockStyle.Fill
        lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Controls.Add(lblYear)
    End Sub

    Public Sub SetYear(ByVal year As Integer)
        lblYear.Text = "ANSoft" & vbCrLf & year
    End Sub

    ' Sub Main disposes the form right after Show, so Show keeps it on screen for a moment.
    Public Shadows Sub Show()
        MyBase.Show()
        Dim shownUntil As DateTime = DateTime.Now.AddSeconds(1.5)
        While DateTime.Now < shownUntil
            Application.DoEvents()
            System.Threading.Thread.Sleep(20)
        End While
    End Sub
End Class
