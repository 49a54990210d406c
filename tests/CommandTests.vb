''' <summary>Each weekly command, pressed on MainForm and carried out by GameLoop.</summary>
Public Class CommandTests

    <Fact>
    Public Sub Handshake_PaysTheHall_AndTiresTheIdol()
        ' A new game has 1,000,000 yen and full motivation, so the handshake's hall costs 50,000
        ' and takes 5 points of motivation.
        Dim p = Player.Week(Nothing, 1)
        Assert.Contains(p.Seen, Function(s) s.Contains("【握手会】"))
        Assert.Equal(1000000 - 50 * 1000, Sisan)
        Assert.Equal(95, Motivation(0))
    End Sub

    <Fact>
    Public Sub TV_EarnsAFeeByTheFanRatio()
        ' The fee goes into Sisan, and 15,000 of it is added to Gyara, the pay that is charged
        ' later.
        Dim p = Player.Week(Nothing, 2)
        Assert.Contains(p.Seen, Function(s) s.Contains("出演料の150,000円"))
        Assert.Equal(1150000, Sisan)
        Assert.Equal(15000, Gyara)
    End Sub

    <Fact>
    Public Sub Blog_AddsFiftyReaders()
        ' Mio starts with 100 readers, so one update brings Fun1(0) to 150.
        Dim p = Player.Week(Nothing, 3)
        Assert.Contains(p.Seen, Function(s) s.Contains("「松田　美織公式BLOG」を更新しました。"))
        Assert.Equal(150, Fun1(0))
    End Sub

    <Fact>
    Public Sub Concert_AsksAgainForAZeroPrice_ThenSellsTicketsLessTheHall()
        Dim p = Player.Week(
            Sub(player)
                ' "0" leaves ConPrice at 0, so the concert dialog opens again and takes "1000";
                ' that is why two dialogs are counted.
                player.Typed.Enqueue("0") : player.Typed.Enqueue("1000")
            End Sub, 4)
        Assert.Equal(2, p.Dialogs)
        ' 100 draws, each sure to sell at 1,000 yen, in the 300-seat hall at 2,000 yen a seat.
        Assert.Equal(1000000 + 100 * 1000 - 300 * 2000, Sisan)
        Assert.Equal(50, Motivation(0))
    End Sub

    <Fact>
    Public Sub Off_RestoresMotivationAtACost_AndAfterPhase1MioDates()
        ' Resting from 60 restores motivation to 100, and the rest also brings Mio 21 more fans.
        Player.Week(Sub(player) Motivation(0) = 60, 5)
        Assert.Equal({100, 100 + 21}, {Motivation(0), Fun1(0)})
        ' The cost of 40 points of motivation is charged with the pay, beside the fans' share.
        Assert.Equal(ToukeiFun(0) * 2 + 40 * 10000, Gyara)
        Dim p = Player.Week(
            Sub(player)
                ' A goal five years off keeps Phase 1's time-over ending away, so the week ends
                ' normally.
                Phase = 1 : GoalNen = Nen + 5 : Motivation(0) = 60
            End Sub, 5)
        Assert.Contains(p.Seen, Function(s) s.Contains("【デート】"))
        Assert.Equal(85, Motivation(0))
        Assert.Equal(50000, Gyara)
    End Sub

    <Fact>
    Public Sub Scouting_CancelHiresNoOne_AnEmptyNameAsksAgain_AndANameHiresForTheFee()
        Dim p = Player.Week(
            Sub(player)
                ' Cancelling hires no one, the empty name reopens the dialog, and "新人" is hired
                ' for 10,000,000, which takes Sisan from 20,000,000 to 10,000,000.
                player.Typed.Enqueue(Nothing) : player.Typed.Enqueue("") : player.Typed.Enqueue("新人")
                Sisan = 20000000 : Phase = 1 : GoalNen = Nen + 5
            End Sub, 7, 7, 3)
        Assert.Equal(3, p.Dialogs)
        Assert.Equal(1, Emp)
        Assert.Equal("新人", IdolName(1))
        Assert.Equal(10000000, Sisan)
    End Sub

    <Fact>
    Public Sub Save_StoresTheWeek_ThenTheIdolPicksAgain()
        ' Button6 saves without using up the week, so the idol's command is chosen again, here a
        ' blog update that leaves 150 readers.
        Dim p = Player.Week(Nothing, 6, 3)
        Assert.Contains("Big Producer:経営状態を保存しました。", p.Seen)
        Assert.Equal(CStr(Nen), GetSetting("ANSoft", "BigProducer", "Y"))
        Assert.Equal("1", GetSetting("ANSoft", "BigProducer", "W"))
        Assert.Equal(150, Fun1(0))
    End Sub
End Class
