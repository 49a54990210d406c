Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the game as a player does. The body runs on a thread of its own, the program's one UI thread,
''' where a Windows Forms Timer presses the button that is showing and answers the dialogs while the
''' game's code waits in its DoEvents loops.
''' </summary>
Friend Class Player
    ' MainForm's buttons to press in the command phase and titleForm's on the title screen, by number
    ' (Button7 scouts, Button6 saves). Pressing the last command sets Gaming = False, so GameLoop
    ' ends after that week.
    Public ReadOnly Buttons As New Queue(Of Integer)
    ' Typed into frmEmp (Nothing presses キャンセル), frmConcertMake and frmNameInput, in turn.
    Public ReadOnly Typed As New Queue(Of String)
    ' What was shown: story lines, report lines, and each message box as caption and text.
    Public ReadOnly Seen As New List(Of String)
    ' How often frmEmp or frmConcertMake was answered.
    Public Dialogs As Integer
    Private WithEvents Clock As Timer

    Shared Sub New()
        ' Keeps the game's settings (GetSetting, SaveSetting) away from the player's own: Mono's
        ' registry for them lies under the folder that KeyHandler.user_store names.
        Dim store = IO.Path.Combine(IO.Path.GetTempPath(), "BigProducer.Tests")
        If IO.Directory.Exists(store) Then IO.Directory.Delete(store, True)
        Type.GetType("Microsoft.Win32.KeyHandler").GetField("user_store", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, store)
    End Sub

    Public Shared Function Play(ByVal body As Action(Of Player), ParamArray buttons() As Integer) As Player
        Dim p As New Player()
        For Each b In buttons
            p.Buttons.Enqueue(b)
        Next
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(
            Sub()
                Try
                    Application.DoEvents()   ' gives the thread its message queue, so the timer is attached to it
                    p.Clock = New Timer With {.Interval = 10}
                    p.Clock.Start()
                    body(p)
                Catch ex As Exception
                    failure = ex
                Finally
                    p.Clock.Stop()
                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                        f.Hide()
                    Next
                End Try
            End Sub)
        ui.IsBackground = True
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        If Not ui.Join(60000) Then Throw New TimeoutException("the game waits for a move the player doesn't make: " & String.Join(", ", From f In Application.OpenForms.Cast(Of Form)() Where f.Visible Select f.Text))
        If failure IsNot Nothing Then Throw New Exception(failure.ToString())
        Return p
    End Function

    ''' <summary>Init's new game after the names, with the main screen showing, as Sub Main leaves it.</summary>
    Public Shared Sub NewGame()
        myMyouji = "山田" : myNamae = "太郎" : ProductionName = "山田プロ"
        Init()
        Forms.MainForm.Show()
    End Sub

    ''' <summary>GameLoop from a new game, after setup has changed the state.</summary>
    Public Shared Function Week(ByVal setup As Action(Of Player), ParamArray buttons() As Integer) As Player
        Return Play(
            Sub(player)
                NewGame()
                If setup IsNot Nothing Then setup(player)
                GameLoop()
            End Sub, buttons)
    End Function

    ''' <summary>The program's default form instances, one set a thread.</summary>
    Public Shared ReadOnly Property Forms As Global.BigProducer.My.MyProject.MyForms
        Get
            Return Global.BigProducer.My.MyProject.Forms
        End Get
    End Property

    ' Clicks once this tick is over, as a click that opens a dialog would hold the tick, and the
    ' timer with it, until the dialog closes. Until the click is made, the player waits.
    Private Pending As Boolean
    Private Sub Press(ByVal button As Button)
        Pending = True
        button.BeginInvoke(New MethodInvoker(
            Sub()
                Pending = False
                button.PerformClick()
            End Sub))
    End Sub

    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        If Pending Then Return
        Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Visible)
        If TypeOf f Is frmEmp Then
            Dim talent As frmEmp = f
            Dialogs += 1
            If Typed.Peek() Is Nothing Then Typed.Dequeue() : Press(talent.Button2) : Return
            talent.TextBox1.Text = Typed.Dequeue()
            Press(talent.Button1)
        ElseIf TypeOf f Is frmConcertMake Then
            Dialogs += 1
            DirectCast(f, frmConcertMake).TextBox1.Text = Typed.Dequeue()
            Press(DirectCast(f, frmConcertMake).Button1)
        ElseIf TypeOf f Is frmNameInput Then
            ' One box a press: 決定 must wait until all three hold a name.
            Dim names As frmNameInput = f
            Dim box = {names.TextBox1, names.TextBox2, names.TextBox3}.First(Function(t) t.Text = "")
            box.Text = Typed.Dequeue()
            Press(names.Button1)
        ElseIf TypeOf f Is titleForm Then
            Dim title As titleForm = f
            Dim choices = {title.Button1, title.Button2, title.Button3}
            Press(choices(Buttons.Dequeue() - 1))
        ElseIf TypeOf f Is demoForm And Not NextStep Then
            Seen.Add(DirectCast(f, demoForm).Label1.Text)
            Press(DirectCast(f, demoForm).Button1)
        ElseIf TypeOf f Is MainForm Then
            Dim main As MainForm = f
            If main.btnNext.Visible And Not NextStep Then
                Seen.Add(main.GroupBox3.Text & ":" & main.Label7.Text)
                Press(main.btnNext)
            ElseIf main.GroupBox2.Visible And NextAction = 0 And Buttons.Count > 0 Then
                Dim command = Buttons.Dequeue()
                Press(main.GroupBox2.Controls("Button" & command))
                If Buttons.Count = 0 Then Gaming = False
            End If
        ElseIf f IsNot Nothing AndAlso f.GetType().Name = "MessageBoxForm" Then
            Seen.Add(f.Text & ":" & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Press(f.Controls.OfType(Of Button)().First())
        End If
    End Sub
End Class
