''' <summary>The title screen, the opening story and the names, continue, and the records.</summary>
Public Class StartTests

    <Fact>
    Public Sub NewGame_TellsTheStory_TakesTheNames_AndStartsWithMio()
        ' The queued 1 presses はじめから, and the three names then fill frmNameInput one box per tick.
        Dim p = Player.Play(
            Sub(player)
                player.Typed.Enqueue("山田") : player.Typed.Enqueue("太郎") : player.Typed.Enqueue("山田プロ")
                ' Starting from -1 shows that the title's button itself set ContinueMode.
                ContinueMode = -1
                Player.Forms.titleForm.ShowDialog()
                Assert.Equal(0, ContinueMode)
                ' As Sub Main does for ContinueMode 0.
                OpeningDemo()
                ' With FClosemode set, demoForm's closing handler doesn't end the process.
                FClosemode = True
                Player.Forms.demoForm.Close()
                FClosemode = False
                Init()
                Player.Forms.MainForm.Show()
                Disp(0, 1)
                Assert.Equal("松田　美織", Player.Forms.MainForm.lblName.Text)
                Assert.Equal("1,000,000円", Player.Forms.MainForm.Label6.Text)
                ' A new game starts in the first week of January of next year.
                Assert.Equal(Now.Year + 1 & "年1月(第1週)", Player.Forms.MainForm.lblMonth.Text)
            End Sub, 1)
        Assert.Equal(15, p.Seen.Count)
        Assert.Equal({"山田", "太郎", "山田プロ"}, {myMyouji, myNamae, ProductionName})
    End Sub

    <Fact>
    Public Sub Continue_IsOfferedOnlyWithASave_AndRestoresIt()
        ' The first 2 meets a disabled つづきから and does nothing, so 1 starts anew; the final 2
        ' continues from the save.
        Player.Play(
            Sub(player)
                SaveSetting("ANSoft", "BigProducer", "Y", "")
                ContinueMode = -1
                Player.Forms.titleForm.ShowDialog()   ' つづきから can't be chosen, so はじめから is
                Assert.Equal(0, ContinueMode)

                Player.NewGame()
                Emp = 1 : IdolName(1) = "新人" : Fun2(1) = 777 : Sisan = 4321000 : Syuu = 3
                SaveGame()
                Dim face = IdolFace(1)
                Init()
                ' Blanking a name shows that LoadData brings the names back as well.
                myNamae = ""
                ContinueMode = -1
                Player.Forms.titleForm.ShowDialog()
                Assert.Equal(1, ContinueMode)
                LoadData()
                Assert.Equal({1, 777, 4321000, 3}, {Emp, Fun2(1), Sisan, Syuu})
                Assert.Equal({"新人", "太郎"}, {IdolName(1), myNamae})
                ' The face comes back as the same object, not as a new one.
                Assert.Same(face, IdolFace(1))
            End Sub, 2, 1, 2)
    End Sub

    <Fact>
    Public Sub Records_KeepTheBestTalentBesidesMio_AndShowFromTheTitle()
        Dim p = Player.Play(
            Sub(player)
                ' Zeroed records let this test's numbers become the best.
                SaveSetting("ANSoft", "BigProducer", "HiFunKazu", 0)
                SaveSetting("ANSoft", "BigProducer", "MaxEmp", 0)
                Player.NewGame()
                ' 一号 with 3,000 in Fun2 is recorded as 6,000, ahead of 二号, while Mio isn't
                ' counted.
                Emp = 2 : Fun2(0) = 90000 : IdolName(1) = "一号" : Fun2(1) = 3000 : IdolName(2) = "二号" : Fun2(2) = 2000
                HighScores()
                ' Lower numbers later don't replace the record: the count stays at 3, Mio and two
                ' hires.
                Fun2(1) = 100 : Emp = 1
                HighScores()
                ' Button 3 shows the records, the last thing seen, and 1 then closes the title.
                Player.Forms.titleForm.ShowDialog()
            End Sub, 3, 1)
        Dim records = p.Seen.Last()
        Assert.Contains("一号(山田プロ)＝6000人", records)
        Assert.Contains("山田プロ(3人)", records)
    End Sub
End Class
