''' <summary>
''' Stand-in for the splash form of the outside ANSoftDemoDotNet library, which can't be had here:
''' a plain window that shows the year given to SetYear for a moment when it is shown, then closes itself.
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

    Private WithEvents CloseTimer As New Timer With {.Interval = 1500}

    Private Sub ANSoftDemoForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        CloseTimer.Start()
    End Sub

    Private Sub CloseTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles CloseTimer.Tick
        CloseTimer.Stop()
        Close()
    End Sub
End Class
