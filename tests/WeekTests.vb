''' <summary>The rest of the week: pay, releases, the Phase 1 story and the three endings.</summary>
Public Class WeekTests

    <Fact>
    Public Sub Report_ShowsTheWeek_PayIsChargedAtMonthEnd_AndOctoberBringsARelease()
        Dim p = Player.Week(
            Sub(player)
                ' Week 3 played becomes week 4, the end of the month, so Gyara and twice Mio's fan
                ' count are both charged.
                Syuu = 3 : Gyara = 123000
            End Sub, 3)
        Assert.Contains(p.Seen, Function(s) s.StartsWith(Nen & "年1月(第4週)の活動報告:【給与支払い】"))
        Assert.Equal(0, Gyara)
        Assert.Equal(1000000 - 123000 - ToukeiFun(0) * 2, Sisan)
        p = Player.Week(
            Sub(player)
                ' From the fourth week of September the game moves into October, which brings a
                ' release.
                Tsuki = 9 : Syuu = 4 : Gyara = 5000
            End Sub, 1)
        Assert.Contains(p.Seen, Function(s) s.Contains("発売】"))
        Assert.Equal(0, Gyara)
    End Sub

    <Fact>
    Public Sub Phase1_BeginsPastTenMillion_WithTheStory_AndSetsTheFiveYearGoal()
        ' One yen above ten million is enough to start Phase 1.
        Dim p = Player.Week(Sub(player) Sisan = 10000001, 3)
        Assert.Contains(p.Seen, Function(s) s.Contains("「ねぇ山田社長。"))
        Assert.Equal(1, Phase)
        Assert.Equal({Nen + 5, Tsuki}, {GoalNen, GoalTsuki})
    End Sub

    ' The endings get one button more than their week takes, so that only the game can end GameLoop.
    <Fact>
    Public Sub Bankruptcy_EndsTheGameBelowZero()
        ' 10,000 yen can't pay the handshake's 50,000, so the money drops below zero.
        Dim p = Player.Week(Sub(player) Sisan = 10000, 1, 1)
        Assert.Contains(p.Seen, Function(s) s.StartsWith("ゲームオーバー:残念ながら山田プロは破産しました。"))
        Assert.False(Gaming)
    End Sub

    <Fact>
    Public Sub TimeOver_AtTheGoalMonthInPhase1_TellsTheBadEnding()
        Dim p = Player.Week(
            Sub(player)
                ' A goal of this year's January is reached at once.
                Phase = 1 : GoalNen = Nen : GoalTsuki = 1
            End Sub, 3, 3)
        Assert.Contains(p.Seen, Function(s) s = "約束の日がやってきた。")
        Assert.Contains(p.Seen, Function(s) s.StartsWith("ゲーム終了(BAD Ending):"))
        Assert.False(Gaming)
    End Sub

    <Fact>
    Public Sub TrueEnding_AtOneBillion_ListsTheBigIdols_SavesTheRecords_AndBlanksTheSave()
        Dim p = Player.Week(
            Sub(player)
                ' The save is made first, so the blank Y shows that the ending clears it.
                SaveGame()
                ' The TV fee lifts 999,999,000 past one billion.
                Phase = 1 : GoalNen = Nen + 5 : Sisan = 999999000
                Emp = 1 : IdolName(1) = "新人" : Fun1(1) = 12000 : Fun2(1) = 6000 : Motivation(1) = 100
            End Sub, 2, 3, 3)
        Assert.Contains(p.Seen, Function(s) s.StartsWith("あなたが育てたアイドルたち:新人:ファンの数"))
        Assert.Contains(p.Seen, Function(s) s.Contains("新人(山田プロ)＝"))
        Assert.Equal("", GetSetting("ANSoft", "BigProducer", "Y"))
        Assert.False(Gaming)
    End Sub
End Class
