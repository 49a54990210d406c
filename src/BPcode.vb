''' <summary>
''' Holds the whole game's shared state in module-level variables and runs the game from a single
''' main loop. Main shows a splash dialog and then the title dialog, which sets ContinueMode; the
''' game then either plays the opening story and calls Init, or calls LoadData, and then enters
''' GameLoop. Each pass of GameLoop is one week. First every idol is given a command, and the loop
''' waits for NextAction to become nonzero. Then the date advances and each stored command is
''' resolved against Sisan, Fun1, Fun2, Motivation and Gyara. OPDTalk and InfoPrint block until
''' NextStep turns True, and SaveGame and LoadData must use the same setting keys.
''' </summary>
Module BPcode
    ''' <summary>
    ''' Indexed by idol. Filled during the command half of a week and read back during the action
    ''' half, so a value survives only until that idol's next command.
    ''' </summary>
    Public ActionList(20) As Int16
    ''' <summary>
    ''' Clamped to 0..100 at the end of each idol's action. It also feeds ProgressBar1 in Disp and
    ''' scales the number of attempts in handshake events and concerts.
    ''' </summary>
    Public Motivation(20) As Integer
    ''' <summary>
    ''' Starts at -1 in Main so that a branch runs only when the title dialog stores 0 (new game) or
    ''' 1 (continue).
    ''' </summary>
    Public ContinueMode As Single = 0

    ''' <summary>
    ''' Index 0 is always the fixed picture. Indexes 1..9 are filled through the shuffled
    ''' IdolFaceNumber table, and a new hire takes IdolFace(Emp + 1).
    ''' </summary>
    Public IdolFace(10) As PictureBox
    ''' <summary>
    ''' Entries 1..9 hold a permutation of 1..9. Entry 10 is used as the swap temporary in Init but
    ''' is still saved and loaded together with the others.
    ''' </summary>
    Public IdolFaceNumber(10) As Single
    ''' <summary>
    ''' Daritsu and ToukeiFun divide by Fun1, so every hired idol is given a nonzero Fun1 when
    ''' created.
    ''' </summary>
    Public Fun1(20) As Integer
    Public Fun2(20) As Integer
    Public IdolName(20) As String 'アイドル名
    ''' <summary>
    ''' The highest idol index in use, not a count: idols are 0..Emp, so the real headcount is Emp +
    ''' 1.
    ''' </summary>
    Public Emp As Integer   '所属アイドル数
    Public Junban As Integer
    ''' <summary>
    ''' Below 0 ends the game, above 10,000,000 in phase 0 starts phase 1, and 1,000,000,000 or more
    ''' wins.
    ''' </summary>
    Public Sisan As Long    '資産
    Public myNamae As String    'プレイヤーの名前
    Public myMyouji As String   'プレイヤーの苗字
    Public ProductionName As String '社名
    ''' <summary>
    ''' Cleared before each blocking message. The wait loops spin until something outside this
    ''' module sets it to True.
    ''' </summary>
    Public NextStep As Boolean
    Public Nen As Integer
    Public Tsuki As Integer
    Public Syuu As Integer
    Public GoalNen As Integer
    Public GoalTsuki As Integer
    Public Gaming As Boolean
    ''' <summary>
    ''' Accumulates costs. Each week 4 it is subtracted from Sisan and reset, and also per idol in
    ''' week 1 of month 10.
    ''' </summary>
    Public Gyara As Integer
    ''' <summary>
    ''' 0 means no choice yet. Values 1..5 are the weekly actions, 6 is scouting and 7 is saving.
    ''' </summary>
    Public NextAction As Int16
    ''' <summary>
    ''' Set to True only for the duration of the demoForm.Close calls in Main and GameLoop.
    ''' </summary>
    Public FClosemode As Boolean
    ''' <summary>
    ''' Empty means the scout dialog has not answered yet. "*cancel*" means no hire.
    ''' </summary>
    Public InName As String
    Public Phase As Integer 'ゲームフェイズ(0:オープニングの後、1:このあと、2:真のEnd
    ''' <summary>
    ''' Recomputed at every idol's turn as 10,000,000 * (Emp + 1).
    ''' </summary>
    Public Keiyakukin As Integer    '契約金
    ''' <summary>
    ''' The concert dialog is reshown until this becomes nonzero, so 0 means "not yet set".
    ''' </summary>
    Public ConPrice As Integer  'コンサートチケット単価
    Public ConScale As Integer  'コンサート会場規模


    ''' <summary>
    ''' Order matters: splash, seeding, the title choice and state setup all finish before MainForm
    ''' is shown and GameLoop starts polling it.
    ''' </summary>
    Public Sub Main() 'ゲームスタート
        '20090228 バトン画面表示
        Dim bFrm As New ANSoftDemoDotNet.ANSoftDemoForm()
        bFrm.SetYear(2009)
        bFrm.ShowInTaskbar = False
        bFrm.ShowDialog()
        bFrm.Dispose()

        ' Seeds Rnd so the face shuffle and every random outcome differ from run to run.
        Randomize()


        ContinueMode = -1
        titleForm.ShowDialog()
        Select Case ContinueMode
            Case 0  '新規スタート
                OpeningDemo()
                ' demoForm stays open after OpeningDemo. It is closed here with FClosemode raised
                ' around the Close call.
                FClosemode = True
                demoForm.Close()
                FClosemode = False
                Init()
            Case 1  '続きから
                LoadData()
        End Select

        ' MainForm is shown non-modally; GameLoop keeps it responsive through
        ' Application.DoEvents.
        MainForm.Show()
        MainForm.BringToFront()
        GameLoop()

        End  'ゲーム終了
    End Sub

    ''' <summary>
    ''' Each OPDTalk call blocks until NextStep is set, so the lines appear one at a time. The sub
    ''' ends with the name input dialog shown modally, which returns before Init runs.
    ''' </summary>
    Public Sub OpeningDemo()
        demoForm.Text = "Big Producer ～オープニング～"
        demoForm.Show()
        OPDTalk("俺の人生を変えたのは、ある日飛び込んできた一通の手紙。")
        OPDTalk("それは、ある芸能プロダクションでスカウトをしている、遠い親戚の栄治おじさんからだった。" & vbCrLf & "手紙にはこう書いてあった。")
        OPDTalk(vbCrLf & "「アイドルの卵をひとり、" & vbCrLf & "  あずかってくれないか。」")
        OPDTalk("栄治おじさんが所属する芸能プロダクションは、なにかともめごとが多く、いやけがさしてきていたそうだ。")
        OPDTalk("ところが辞表を出そうとしたその日、街でみかけた一人の女の子に、栄治おじさんはとてつもない可能性があると直感したそうだ。")
        OPDTalk("スカウトはうまくいったものの、所属する芸能プロダクションには入れたくない。" & vbCrLf & "そこで、ちょうど起業をしようとしていた俺に預けてみようと思ったという事だ。")
        OPDTalk("「事務所は、死んだおじいちゃんの書斎を改造すればいい。おまえはきっと、彼女と、彼女に続くアイドルを育てる素質がある。」栄治おじさんはそう、手紙を締めくくっている。")
        OPDTalk("芸能界のことなど何も知らない俺に、本当にそんなことができるのだろうか。" & vbCrLf & "しかし迷っている暇はなかった。すぐにその子は、我が家を一人で訪ねてきたのだ。")

        ' The background is cleared for the doorbell line and then set to PictureBox1's image for
        ' the visitor's lines.
        demoForm.BackgroundImage = Nothing
        OPDTalk(vbCrLf & "玄関のベルが鳴った。")
        demoForm.BackgroundImage = demoForm.PictureBox1.Image
        OPDTalk("「こんにちは。」")
        OPDTalk("現れた女の子は 松田美織(みお)。俺と大して歳が違わないのに、とてもしっかりして見える。栄治おじさんが感じたオーラは、確かに俺にも感じる。")
        OPDTalk("「これから…" & vbCrLf & "よろしくお願いします。社長。」")
        OPDTalk("プロダクションの社長として、この子、美織のマネージャーとして、何が出来るのか。とりあえず、ちょうど週刊漫画雑誌で募集していたグラビアアイドルに応募してみることにした。")

        OPDTalk("すると、美織は審査員特別賞を受賞してしまった。それは美織が芸能活動をする、下準備が整ったことを意味する。")
        OPDTalk("美織にはやはりパワーがある。俺を頼ってくれている美織のためにも、がんばってプロダクションを大きくしていこう!")

        frmNameInput.ShowDialog()

    End Sub
    ''' <summary>
    ''' Called once from GameLoop when Sisan first exceeds 10,000,000 in phase 0. It hides MainForm
    ''' and leaves demoForm open; the caller shows MainForm again and closes demoForm.
    ''' </summary>
    Public Sub Phase1Demo()
        MainForm.Hide()
        demoForm.BackgroundImage = Nothing
        demoForm.Text = "Big Producer ～真のスタート～"

        demoForm.Show()
        OPDTalk("会社の資産も1千万円を超えた。ようやく安定してきた感じだ。")
        OPDTalk("それも、美織がプロダクションのために身を粉にしてがんばってくれたおかげだ。そんな姿を見ているうち、俺は美織に対して恋愛感情を抱いてしまった。")
        OPDTalk("ところが美織も、俺に対し好意を持ってくれていたようだ。自然と、仕事がオフのときにはデートらしきことをするようになっていた。")
        OPDTalk("そして先週の土曜日。食事のあとで美織がこう、語りかけてきた。")
        demoForm.BackgroundImage = demoForm.PictureBox2.Image
        OPDTalk("「ねぇ" & myMyouji & "社長。私…、私ね。あと5年くらいの間に…、あの…。」")
        OPDTalk("「結婚…したいな。それで、" & myMyouji & "社長と、子供たちに囲まれて、幸せな暮らしがしたい。」")
        OPDTalk("驚いたが、美織も女の子だ。当然いつまでもアイドルを続けていれば幸せなわけではない。夢を語る美織に、心を打たれてしまった。")
        OPDTalk("俺は大きくうなずき、美織に約束した。5年以内に資産を10億円まで増やし、それをもとに二人の家を建てることを。")
        OPDTalk("「うれしい…。私、もっともっとがんばります。」")
        OPDTalk("5年の間に効率よく資産を増やすには、今のままではとても大変だ。タレントを増やさないと美織に負担がかかりすぎる。")
        OPDTalk("今後はオーディションやスカウトで、タレントをどんどん増やしていかなくてはだめだ。")
        OPDTalk("当然タレントを増やせば、契約金とか、月々の給料とかが増えるが、それ以上に収入は加速するだろう。")
        OPDTalk("美織は俺を信じきって付いてきてくれる。よし、がんばって10億円をめざそう!!")

        ' The deadline is five years from the current game date. For example, year 2011 month 3
        ' gives a goal of year 2016 month 3, which GameLoop checks every week.
        GoalNen = Nen + 5
        GoalTsuki = Tsuki
    End Sub
    ''' <summary>
    ''' Bad ending. It leaves demoForm open and MainForm hidden; GameLoop then shows a message and
    ''' clears Gaming.
    ''' </summary>
    Public Sub TimeOver()

        MainForm.Hide()
        demoForm.BackgroundImage = Nothing
        demoForm.Show()

        demoForm.Text = "Big Producer ～エンディング～"

        OPDTalk("約束の日がやってきた。")
        OPDTalk("美織に、「10億円」を約束した、あの日から5年。しかし、残念ながらそれは達成できなかった。")

        demoForm.BackgroundImage = demoForm.PictureBox1.Image
        OPDTalk("美織、すまない。")
        OPDTalk("「" & myMyouji & "さん…。私…、大きな家なんか要らないの。女の子として、幸せな生活が出来れば…。」")
        OPDTalk("美織のその気持ちに偽りは無いだろう。だがしかし、俺には釈然としない気持ちが残った。")
        demoForm.BackgroundImage = Nothing
        OPDTalk("それからしばらくして、美織は引退を表明し、俺と結婚した。")
        OPDTalk("美織には、これからは" & ProductionName & "の経営の一端を担ってもらうことになる。二人で、プロダクションと、家庭を守っていくことになる。")
        OPDTalk("美織を今以上に幸せにすること。これだけは男として、果たさなければならない。")

    End Sub
    Public Sub goodEnding()
        MainForm.Hide()
        demoForm.BackgroundImage = Nothing

        demoForm.Text = "Big Producer ～真のエンディング～"
        demoForm.Show()

        ' The date shown comes from Nen and Tsuki as they stand in the week the win was reached.
        OPDTalk(Nen & "年" & Tsuki & "月。ついに" & ProductionName & "の資産が10億円を突破した。")

        OPDTalk("5年以内に10億円を突破するという約束を果たした俺は、オフの日の夜、美織に対して正式にプロポーズをした。")

        demoForm.BackgroundImage = demoForm.PictureBox2.Image
        OPDTalk("「" & myNamae & "さん。あの日" & myNamae & "さんは、10億円を突破したら、大きな家を建てると約束してくれましたよね。」")
        OPDTalk("「でも私…大きな家なんて要りません。私だけでなく、プロダクションのみんなの夢をかなえることが出来る、そんな" & myNamae & "さんが私のそばにいてくれる…。それだけでいいんです。」")
        OPDTalk("そんな美織の気持ちを大事にして、俺たちの結婚式はプロダクションのみんなで作るパーティ形式にすることにした。")
        OPDTalk("パーティ会場には、俺をこの世界へ導いてくれた栄治おじさんも姿を見せ、スピーチをしてくれた。")
        demoForm.BackgroundImage = Nothing
        OPDTalk("「おめでとう。そして…" & myNamae & "、ありがとう。」")
        OPDTalk("「" & myNamae & "は美織君を育て上げるという、私の夢もかなえてくれた。ご覧よ、美織君はもちろん、プロダクションのみんなも幸せそうじゃないか。」")
        OPDTalk("「" & myNamae & "に託してよかった。" & myNamae & "は立派な…ビッグプロデューサーだ。」")

    End Sub


    ''' <summary>
    ''' A busy wait: Application.DoEvents keeps processing window messages so the click that sets
    ''' NextStep can arrive.
    ''' </summary>
    Public Sub OPDTalk(ByVal S As String)
        NextStep = False
        demoForm.Label1.Text = S
        While NextStep = False
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' New-game state. It runs only from Main's case 0, after the opening story.
    ''' </summary>
    Public Sub Init()
        Emp = 0
        ' The starting assets are 1,000,000, so phase 1 needs the assets to grow tenfold.
        Sisan = 1000000
        ' Fun1 100 and Fun2 50 give Daritsu 0.5 and a displayed ToukeiFun of 5000.
        Fun1(0) = 100
        Fun2(0) = 50
        Motivation(0) = 100
        IdolName(0) = "松田　美織"
        NextStep = False

        ' The game calendar starts in January of the year after the system clock's current year.
        Nen = DateAndTime.Year(Now()) + 1
        Tsuki = 1
        Syuu = 1
        Gaming = True
        Gyara = 0
        Phase = 0
        Keiyakukin = 10000000

        ' Builds the identity table 1..9 before shuffling.
        For i As Integer = 1 To 9   '画像セット用配列設置
            IdolFaceNumber(i) = i   '美織が1番なのはもともと
        Next
        Dim SlotA As Integer
        Dim SlotB As Integer
        ' 50 random swaps. SlotA may equal SlotB, which leaves the table unchanged, and entry 10
        ' is the temporary.
        For i As Integer = 1 To 50  '画像テーブルをシャッフル
            ' Rnd returns [0,1), so Int(Rnd() * 9) + 1 always lands in 1..9.
            SlotA = Int(Rnd() * 9) + 1
            SlotB = Int(Rnd() * 9) + 1
            IdolFaceNumber(10) = IdolFaceNumber(SlotA)
            IdolFaceNumber(SlotA) = IdolFaceNumber(SlotB)
            IdolFaceNumber(SlotB) = IdolFaceNumber(10)
        Next

        IdolFace(0) = frmIdolBank.picMio
        ' Picture k goes to the index stored in slot k. If IdolFaceNumber(1) is 4, picIdol1
        ' becomes the face of idol 4. Because the table is a permutation, each index 1..9 is
        ' filled once.
        IdolFace(IdolFaceNumber(1)) = frmIdolBank.picIdol1
        IdolFace(IdolFaceNumber(2)) = frmIdolBank.picIdol2
        IdolFace(IdolFaceNumber(3)) = frmIdolBank.picIdol3
        IdolFace(IdolFaceNumber(4)) = frmIdolBank.picIdol4
        IdolFace(IdolFaceNumber(5)) = frmIdolBank.picIdol5
        IdolFace(IdolFaceNumber(6)) = frmIdolBank.picIdol6
        IdolFace(IdolFaceNumber(7)) = frmIdolBank.picIdol7
        IdolFace(IdolFaceNumber(8)) = frmIdolBank.picIdol8
        IdolFace(IdolFaceNumber(9)) = frmIdolBank.picIdol9
    End Sub

    ''' <summary>
    ''' Reads back the keys SaveGame writes, converting the stored strings to the variables' types.
    ''' Keiyakukin is not stored because GameLoop recomputes it.
    ''' </summary>
    Public Sub LoadData()
        Emp = GetSetting("ANSoft", "BigProducer", "EMP")
        Sisan = GetSetting("ANSoft", "BigProducer", "SSn")
        NextStep = False
        Nen = GetSetting("ANSoft", "BigProducer", "Y")
        Tsuki = GetSetting("ANSoft", "BigProducer", "M")
        Syuu = GetSetting("ANSoft", "BigProducer", "W")
        Gaming = True
        Gyara = GetSetting("ANSoft", "BigProducer", "GR")
        Phase = GetSetting("ANSoft", "BigProducer", "Phase")
        GoalNen = GetSetting("ANSoft", "BigProducer", "GoalY")
        GoalTsuki = GetSetting("ANSoft", "BigProducer", "GoalM")
        myNamae = GetSetting("ANSoft", "BigProducer", "myNamae", "")
        myMyouji = GetSetting("ANSoft", "BigProducer", "myMyouji", "")
        ProductionName = GetSetting("ANSoft", "BigProducer", "ProductionName", "")

        ' Key suffixes use Hex, matching SaveGame, so idol 10 would read "NameA".
        For i As Integer = 0 To Emp
            IdolName(i) = GetSetting("ANSoft", "BigProducer", "Name" & Hex(i), "")
            Fun1(i) = GetSetting("ANSoft", "BigProducer", "Fun1" & Hex(i), "")
            Fun2(i) = GetSetting("ANSoft", "BigProducer", "Fun2" & Hex(i), "")
            Motivation(i) = GetSetting("ANSoft", "BigProducer", "Motiv" & Hex(i), "")
        Next

        ' Loads all ten face entries, including the swap slot 10.
        For i As Integer = 1 To 10
            IdolFaceNumber(i) = GetSetting("ANSoft", "BigProducer", "Face" & Hex(i), "")
        Next

        ' PictureBox references are not saved, so the face mapping is rebuilt from the loaded
        ' table in the same way as Init.
        IdolFace(0) = frmIdolBank.picMio
        IdolFace(IdolFaceNumber(1)) = frmIdolBank.picIdol1
        IdolFace(IdolFaceNumber(2)) = frmIdolBank.picIdol2
        IdolFace(IdolFaceNumber(3)) = frmIdolBank.picIdol3
        IdolFace(IdolFaceNumber(4)) = frmIdolBank.picIdol4
        IdolFace(IdolFaceNumber(5)) = frmIdolBank.picIdol5
        IdolFace(IdolFaceNumber(6)) = frmIdolBank.picIdol6
        IdolFace(IdolFaceNumber(7)) = frmIdolBank.picIdol7
        IdolFace(IdolFaceNumber(8)) = frmIdolBank.picIdol8
        IdolFace(IdolFaceNumber(9)) = frmIdolBank.picIdol9


    End Sub

    ''' <summary>
    ''' One pass of the While is one week: commands for every idol, the date advance, the action
    ''' results, week-4 payroll, then the phase, bankruptcy, deadline and win checks in that order.
    ''' </summary>
    Public Sub GameLoop()
        Dim I As Integer    'アイドルIDカウンタ
        Dim FanKa As Integer    'コンサートチケット購入者数

        While Gaming
            '---前半:資産コマンドフェイズ(週2回訪れる)---
            For I = 0 To Emp    '各アイドルのターン
                ' The scouting fee grows with the roster. With Emp at 2 it is 30,000,000.
                Keiyakukin = 10000000 * (Emp + 1)
                ' Scouting is enabled only when Sisan is above the fee and Emp is below 9, so
                ' indexes never pass 9.
                MainForm.Button7.Enabled = (Sisan > Keiyakukin) And (Emp < 9)

                Disp(I, 1)  'ステータス表示
                NextAction = 0
                ' Waits for a command; until NextAction becomes nonzero nothing else in the loop
                ' runs.
                While NextAction = 0
                    Application.DoEvents()
                End While
                ActionList(I) = NextAction
                If NextAction = 6 Then  'タレントスカウト
                    InName = ""
                    ' The new idol's face is the next unused IdolFace entry.
                    frmEmp.PictureBox1.Image = IdolFace(Emp + 1).Image
                    frmEmp.TextBox1.Text = ""
                    frmEmp.Label2.Text = "契約金は" & Format(Keiyakukin, "###,###,###") & "円です。"
                    ' The scout dialog is reshown until it leaves a name or "*cancel*" in InName.
                    While InName = ""
                        frmEmp.ShowDialog()
                    End While
                    If InName <> "*cancel*" Then
                        Emp = Emp + 1
                        ' The new idol starts with Fun1 at 1000 * Emp and Fun2 at 300 plus up to
                        ' 400 * Emp. The first hire therefore gets Fun1 1000 and Fun2 300..700, a
                        ' Daritsu of about 0.3..0.7.
                        Fun1(Emp) = 1000 * Emp
                        Fun2(Emp) = 300 + (Rnd() * 400 * Emp)
                        Motivation(Emp) = 100
                        IdolName(Emp) = InName
                        Sisan = Sisan - Keiyakukin
                    End If
                    I = I - 1
                End If

                ' Saving also returns the turn to the same idol through I - 1. The message box
                ' appears before SaveGame writes.
                If NextAction = 7 Then  '中間セーブ
                    MsgBox("経営状態を保存しました。", vbInformation, "Big Producer")
                    I = I - 1
                    SaveGame()
                End If
            Next
            '---日付カウント
            Syuu = Syuu + 1
            ' Four weeks make a month and twelve months a year.
            If Syuu > 4 Then
                Tsuki = Tsuki + 1
                Syuu = 1
                If Tsuki > 12 Then
                    Nen = Nen + 1
                    Tsuki = 1
                End If
            End If

            MainForm.lblMonth.Text = Nen.ToString & "年" & Tsuki.ToString & "月(第" & Syuu.ToString & "週)"

            '---後半：アクションフェイズ
            For I = 0 To Emp
                ' Shows this idol's result panel. Each result then waits in InfoPrint for the next
                ' click.
                Disp(I, 2)  '結果表示
                NextAction = ActionList(I)

                Select Case NextAction
                    Case 1  '握手会
                        ' There are Fun2 * Motivation / 50 attempts: Fun2 50 at Motivation 100
                        ' gives 100. Each attempt counts when Daritsu < Rnd(), so Daritsu 0.5
                        ' yields about 50 people. Fun1 and Fun2 then each rise by about 5, and the
                        ' venue cost is 50,000.
                        FanKa = 0
                        For i2 As Integer = 1 To Fun2(I) * Motivation(I) / 50
                            If Daritsu(I) < Rnd() Then FanKa = FanKa + 1
                        Next
                        InfoPrint("【握手会】" & vbCrLf & FanKa & "名が集まり、ファンが増えました。" & vbCrLf & "会場費として" & Format(Fun2(I) * 1000, "###,###,###") & "円支出がありました。")
                        Sisan = Sisan - Fun2(I) * 1000
                        Fun1(I) = Fun1(I) + (FanKa / 10)
                        Fun2(I) = Fun2(I) + (FanKa / 10)
                        Motivation(I) = Motivation(I) - 5
                        ' This uses Fun2 after its increase, so a handshake event adds to payroll
                        ' as well as costing the venue fee.
                        Gyara = Gyara + (Fun2(I) * 200)
                    Case 2  'テレビ出演
                        ' The appearance fee is Daritsu * 300,000, rounded to Integer. Daritsu 0.5
                        ' gives 150,000.
                        Dim Gain As Integer = Daritsu(I) * 300000
                        ' The exponent is log10(Fun2) truncated to one decimal. Fun2 50 gives 1.6,
                        ' so each step adds 2^1.6, about 3, and the sum is rounded back to
                        ' Integer.
                        Dim Exponent As Double = Int(Math.Log10(Fun2(I)) * 10) / 10
                        Dim BeforeToukei As Integer
                        Dim AfterToukei As Integer
                        BeforeToukei = ToukeiFun(I)
                        ' Fun1 grows on all 20 passes but Fun2 only when Daritsu beats Rnd.
                        ' Daritsu is recomputed each pass, so the ratio drifts down as Fun1
                        ' outpaces Fun2.
                        For i2 As Integer = 1 To 20
                            If Daritsu(I) > Rnd() Then
                                Fun2(I) = Fun2(I) + (2 ^ Exponent)
                            End If
                            Fun1(I) = Fun1(I) + (2 ^ Exponent)
                        Next
                        AfterToukei = ToukeiFun(I)
                        ' Success is judged only by whether ToukeiFun rose across the 20 passes.
                        If BeforeToukei < AfterToukei Then
                            InfoPrint("【テレビ出演】" & vbCrLf & "テレビ番組に出演しました。" & vbCrLf & "視聴者からの好感度が高く、ファンが増えました。")
                            Motivation(I) = Motivation(I) + 2
                        Else
                            InfoPrint("【テレビ出演】" & vbCrLf & "テレビ番組に出演しました。" & vbCrLf & "視聴者から好感を得られず、ファンが減りました。")
                            Motivation(I) = Motivation(I) - 4
                        End If
                        InfoPrint("出演料の" & Format(Gain, "###,###,###") & "円が収入として得られました。")
                        Sisan = Sisan + Gain
                        ' Payroll grows by a tenth of the fee using integer division: 150,000 adds
                        ' 15,000.
                        Gyara = Gyara + (Gain \ 10)
                    Case 3  'ブログ更新
                        Dim BeforeToukei As Integer
                        Dim AfterToukei As Integer
                        BeforeToukei = ToukeiFun(I)
                        Dim Exponent As Double = Int(Math.Log10(Fun2(I)) * 10) / 10
                        ' 1 raised to any power is 1, so each of the 50 passes adds exactly 1 to
                        ' Fun1 and sometimes 1 to Fun2.
                        For i2 As Integer = 1 To 50
                            If Daritsu(I) > Rnd() Then
                                Fun2(I) = Fun2(I) + (1 ^ Exponent)
                            End If
                            Fun1(I) = Fun1(I) + (1 ^ Exponent)
                        Next
                        AfterToukei = ToukeiFun(I)
                        If BeforeToukei < AfterToukei Then
                            InfoPrint("【ブログ更新】" & vbCrLf & "「" & IdolName(I) & "公式BLOG」を更新しました。" & vbCrLf & "内容が話題を呼び、ファンが増えました。")
                            Motivation(I) = Motivation(I) + 5
                        Else
                            InfoPrint("【ブログ更新】" & vbCrLf & "「" & IdolName(I) & "公式BLOG」を更新しました。" & vbCrLf & "内容に問題があり、ファンが減りました。")
                            Motivation(I) = Motivation(I) - 4
                        End If
                        ' A blog update brings no income, but it adds twice the current ToukeiFun
                        ' to payroll, for example 10,000 at 5000.
                        Gyara = Gyara + (ToukeiFun(I) * 2)
                    Case 4  'コンサート
                        ConPrice = 0
                        ConScale = 0

                        frmConcertMake.Text = IdolName(I) & "コンサート 設定"

                        While ConPrice = 0
                            frmConcertMake.ShowDialog()
                        End While

                        Dim TicketsSold As Integer
                        TicketsSold = 0
                        ' Each of the Fun2 * Motivation / 50 buyers buys when Rnd * ConPrice <
                        ' 5000 * Daritsu. At Daritsu 0.5 and a price of 5000 that is a 50% chance;
                        ' at a price of 2500 or less it is certain.
                        For i2 As Integer = 1 To Fun2(I) * Motivation(I) / 50
                            If Rnd() * ConPrice < 5000 * Daritsu(I) Then
                                TicketsSold = TicketsSold + 1
                            End If
                        Next
                        ' Cases are tried in order. More than ConScale caps sales at capacity and
                        ' costs 10 motivation, under half costs 50, and anything else, including
                        ' exactly full, costs 25.
                        Select Case TicketsSold
                            Case Is > ConScale  '満員
                                TicketsSold = ConScale
                                InfoPrint("【コンサート】" & vbCrLf & "コンサートには" & ConScale & "人以上のファンが殺到しました!大人気です!")
                                Motivation(I) = Motivation(I) - 10
                            Case Is < ConScale * 0.5    '半分以上余った
                                InfoPrint("【コンサート】" & vbCrLf & ConScale & "人の会場に対し、" & TicketsSold & "枚のチケットしか売れず、あまりぱっとしないコンサートとなってしまいました。")
                                Motivation(I) = Motivation(I) - 50
                            Case Else
                                InfoPrint("【コンサート】" & vbCrLf & ConScale & "人の会場に対し、" & TicketsSold & "枚のチケットが売れました。まずまずの人気です。")
                                Motivation(I) = Motivation(I) - 25
                        End Select

                        Dim VenueCost As Integer
                        ' The venue costs 2000 per seat whatever is sold. 500 seats cost
                        ' 1,000,000, so 400 tickets at 3000 bring in 1,200,000 for a 200,000
                        ' profit.
                        VenueCost = ConScale * 2000
                        Dim Uriage As Integer
                        Uriage = TicketsSold * ConPrice

                        InfoPrint("【コンサート】" & vbCrLf & "売り上げは" & Format(Uriage, "##,###,###") & "円、損益は" & Format(Uriage - VenueCost, "##,###,###") & "円でした。")
                        Sisan = Sisan + (Uriage - VenueCost)
                        Gyara = Gyara + Int(Uriage * 0.05)  '売り上げの5%をギャラ計上
                    Case 5  'デート
                        Dim Shortfall As Integer
                        ' Taken before Motivation is changed, so it measures the gap to 100 as it
                        ' was at the start of the week.
                        Shortfall = 100 - Motivation(I)
                        ' Adds 1 to Fun1 per step of 2 from Motivation up to 100. Motivation 70
                        ' runs 70, 72 … 100, which is 16 steps. This lowers Daritsu slightly.
                        For i2 As Integer = Motivation(I) To 100 Step 2
                            Fun1(I) = Fun1(I) + 1
                        Next
                        ' Only idol 0 in phase 1 or later gets the date branch; its +25 is clamped
                        ' to 100 below.
                        If I = 0 And Phase > 0 Then
                            InfoPrint("【デート】" & vbCrLf & "美織を誘って、デートをしました。" & vbCrLf & "美織のモチベーションがアップしました。")
                            Motivation(I) = Motivation(I) + 25
                            Gyara = Gyara + 50000
                        Else
                            InfoPrint("【オフ】" & vbCrLf & "今週はオフです。" & vbCrLf & "モチベーションアップのために費用が" & Format(Shortfall * 10000, "#,###,###") & "円かかりました。")
                            Motivation(I) = 100
                            ' The off cost shown, Shortfall * 10,000, is not taken from Sisan here. It
                            ' goes into Gyara and is paid at the next settlement. Motivation 70
                            ' gives 300,000.
                            Gyara = Gyara + (ToukeiFun(I) * 2) + (Shortfall * 10000)
                        End If
                End Select
                '----毎月月イチ(10月1週目初め)
                If Tsuki = 10 And Syuu = 1 Then
                    ' Runs inside the per-idol loop, so in week 1 of month 10 (after the date
                    ' advance) every idol releases one title. Each of Fun1 trials sells with
                    ' probability Daritsu: Fun1 100 at 0.5 sells about 50.
                    Dim DVDSales As Integer = 0
                    For I2 As Integer = 1 To Fun1(I)
                        If Rnd() < Daritsu(I) Then
                            DVDSales = DVDSales + 1
                        End If
                    Next
                    ' An even chance of a DVD at 3500 per copy or a CD at 2000 per copy. Either
                    ' one adds a motivation bonus when sales exceed Fun2.
                    If Rnd() < 0.5 Then 'DVD発売
                        InfoPrint("【DVD発売】" & vbCrLf & "イメージDVDを発売したところ、一週間で" & DVDSales & "枚のセールスを達成しました。" & vbCrLf & "収入は" & Format(DVDSales * 3500, "###,###,###") & "円でした。")
                        Sisan = Sisan + (DVDSales * 3500)
                        If DVDSales > Fun2(I) Then
                            InfoPrint("【DVD発売】" & vbCrLf & "予想以上の売れ行きでした。" & IdolName(I) & "のモチベーションもあがるでしょう。")
                            Motivation(I) = Motivation(I) + 50
                        End If
                    Else
                        InfoPrint("【CD発売】" & vbCrLf & "アルバムを発売したところ、一週間で" & DVDSales & "枚のセールスを達成しました。" & vbCrLf & "収入は" & Format(DVDSales * 2000, "###,###,###") & "円でした。")
                        Sisan = Sisan + (DVDSales * 2000)
                        If DVDSales > Fun2(I) Then
                            InfoPrint("【CD発売】" & vbCrLf & "予想以上の売れ行きでした。" & IdolName(I) & "のモチベーションもあがるでしょう。")
                            Motivation(I) = Motivation(I) + 30
                        End If
                    End If
                    ' Gyara is settled here at each idol's turn. The first idol pays everything
                    ' accumulated so far, and later idols pay only what was added since.
                    Sisan = Sisan - Gyara
                    Gyara = 0
                End If

                ' The clamp keeps Motivation inside the ProgressBar range used by Disp and caps
                ' the bonuses above.
                If Motivation(I) < 0 Then Motivation(I) = 0
                If Motivation(I) > 100 Then Motivation(I) = 100

            Next

            ' Monthly payroll in week 4 deducts everything left in Gyara. The message counts Emp +
            ' 1 talents.
            If Syuu = 4 Then
                If Emp = 0 Then
                    InfoPrint("【給与支払い】" & vbCrLf & "美織に対する今月の給与支払い総額は" & Format(Gyara, "###,###,###") & "円でした。")
                Else
                    InfoPrint("【給与支払い】" & vbCrLf & "所属タレント" & Emp + 1 & "名に対する今月の給与支払い総額は" & Format(Gyara, "###,###,###") & "円でした。")
                End If
                Sisan = Sisan - Gyara
                Gyara = 0
            End If

            '--- 資産1千万越えでフェイズ1
            If Sisan > 10000000 And Phase = 0 Then
                ' Phase 1 starts once. Phase1Demo hides MainForm, so it is shown again here before
                ' the demo form is closed.
                Phase = 1
                Phase1Demo()
                MainForm.Show()
                FClosemode = True
                demoForm.Close()
                FClosemode = False
            End If

            ' Checked after payroll, so the week-4 deduction can cause bankruptcy.
            If Sisan < 0 Then '資産マイナスでゲームオーバー
                MsgBox("残念ながら" & ProductionName & "は破産しました。" & vbCrLf & "ゲームオーバーです。" & vbCrLf & "もう一度やり直してください。", vbInformation, "ゲームオーバー")
                Gaming = False
            End If

            ' The deadline applies only in phase 1, where GoalNen and GoalTsuki have been set by
            ' Phase1Demo.
            If Nen >= GoalNen And Tsuki >= GoalTsuki And Phase = 1 Then
                TimeOver()
                MsgBox("残念ながら、ここでゲームは終了です。" & vbCrLf & "次回は目標を達成し、真のエンディングに到達してください。", vbInformation, "ゲーム終了(BAD Ending)")
                Gaming = False
            End If

            ' The win is tested every week, in either phase, once Sisan reaches 1,000,000,000.
            If Sisan >= 1000000000 Then 'クリアーでゲーム終了
                Dim Kokei As Integer
                Kokei = 0
                goodEnding()
                MsgBox("おめでとうございます!真のエンディングを迎えました。" & vbCrLf & "今回あなたが育てた、全ての「ビッグアイドル」を表示します。", vbInformation, "ゲーム終了(真のEnding)")
                ' Lists every idol, including idol 0, whose Fun2 is at least 5000; the fan count
                ' shown is Fun2 * 2.
                For i2 As Integer = 0 To Emp
                    If Fun2(i2) >= 5000 Then
                        Kokei = Kokei + 1
                        MsgBox(IdolName(i2) & ":ファンの数" & Format(Fun2(i2) * 2, "#,###,###") & "人", vbInformation, "あなたが育てたアイドルたち")
                    End If
                Next
                If Kokei = 0 Then MsgBox("残念ながら今回、1万人以上のファンを抱えるタレントはいませんでした。" & vbCrLf & "次回はぜひ、「ビッグアイドル」を育成してください。", vbInformation, "Big Producer")
                HighScores()
                MsgBox("お疲れ様でした。" & vbCrLf & "また楽しんでくださいね。", vbInformation, "Big Producer")
                ' Overwrites the saved year key with an empty string after a win.
                SaveSetting("ANSoft", "BigProducer", "Y", "")
                Gaming = False
            End If
        End While
    End Sub

    ''' <summary>
    ''' Updates the stored records and then displays them. Idols from 1 up are compared, so idol 0
    ''' never sets the fan record.
    ''' </summary>
    Public Sub HighScores()
        Dim BestFun As Integer = GetSetting("ANSoft", "BigProducer", "HiFunKazu", 0)
        Dim BestEmp As Integer = GetSetting("ANSoft", "BigProducer", "MaxEmp", 0)
        Dim I As Integer
        For I = 1 To Emp    '各アイドルのターン
            ' Compares Fun2 * 2, the same figure shown at the ending, against the stored best. The
            ' name and production are rewritten with each improvement.
            If BestFun < Fun2(I) * 2 Then
                BestFun = Fun2(I) * 2
                SaveSetting("ANSoft", "BigProducer", "HiFunKazu", BestFun)
                SaveSetting("ANSoft", "BigProducer", "HiFunName", IdolName(I))
                SaveSetting("ANSoft", "BigProducer", "HiProdName", ProductionName)
            End If
        Next
        ' The roster record stores Emp + 1 when it beats the stored value.
        If BestEmp < Emp + 1 Then
            BestEmp = Emp
            SaveSetting("ANSoft", "BigProducer", "MaxEmp", Emp + 1)
            SaveSetting("ANSoft", "BigProducer", "BigProdName", ProductionName)
        End If
        showHighScore()
    End Sub

    Public Sub showHighScore()
        ' Every value has a default, so the message can show even when no records were ever
        ' written.
        MsgBox("【これまでのハイスコア】" & vbCrLf & vbCrLf & "美織以外で最も多くのファンを抱えたタレント" & vbCrLf & "  " & GetSetting("ANSoft", "BigProducer", "HiFunName", "") & "(" & GetSetting("ANSoft", "BigProducer", "HiProdName", "") & ")＝" & GetSetting("ANSoft", "BigProducer", "HiFunKazu", "0") & "人" & vbCrLf & vbCrLf & "最も所属タレントが多かったプロダクション" & vbCrLf & "  " & GetSetting("ANSoft", "BigProducer", "BigProdName", "") & "(" & GetSetting("ANSoft", "BigProducer", "MaxEmp", 0) & "人)", vbInformation, "Big Producer")
    End Sub

    ''' <summary>
    ''' Same blocking pattern as OPDTalk, but the text goes to MainForm.Label7 during play.
    ''' </summary>
    Public Sub InfoPrint(ByVal S As String)
        MainForm.Label7.Text = S
        NextStep = False
        While NextStep = False
            Application.DoEvents()
        End While
    End Sub
    ''' <summary>
    ''' M is the idol index. Mode 1 shows the command group and Mode 2 shows the result group with
    ''' the next button focused.
    ''' </summary>
    Public Sub Disp(ByVal M As Integer, ByVal Mode As Single)
        With MainForm
            .btnNext.Visible = False
            .lblName.Text = IdolName(M)
            .lblMonth.Text = Nen.ToString & "年" & Tsuki.ToString & "月(第" & Syuu.ToString & "週)"
            .lblFun.Text = ToukeiFun(M).ToString & "人"
            .Label6.Text = Format(Sisan, "###,###,###,###") & "円"
            ' The bar value must stay inside the bar's range, which the 0..100 clamp in GameLoop
            ' relies on.
            .ProgressBar1.Value = Motivation(M)
            .PictureBox1.Image = IdolFace(M).Image
            ' The off/date command is disabled at 99 or above, where it would add little.
            .Button5.Enabled = Motivation(M) < 99
            If M = 0 And Phase > 0 Then
                .Button5.Text = "&5:デート"
            Else
                .Button5.Text = "&5:オフ"
            End If
            ' Button6 is enabled only on idol 0's turn.
            If M = 0 Then
                .Button6.Enabled = True
            Else
                .Button6.Enabled = False
            End If

            Select Case Mode
                Case 1 '前半:コマンド選択
                    .GroupBox2.Visible = True
                    .GroupBox3.Visible = False
                Case 2 '後半:結果表示
                    MainForm.GroupBox3.Visible = True
                    MainForm.GroupBox2.Visible = False
                    MainForm.btnNext.Visible = True
                    MainForm.btnNext.Focus()
                    MainForm.GroupBox3.Text = Nen.ToString & "年" & Tsuki.ToString & "月(第" & Syuu.ToString & "週)の活動報告"
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Writes the keys LoadData reads. Per-idol keys use a Hex suffix for indexes 0..Emp, and all
    ''' ten face entries are written.
    ''' </summary>
    Public Sub SaveGame()
        SaveSetting("ANSoft", "BigProducer", "EMP", Emp)
        SaveSetting("ANSoft", "BigProducer", "Phase", Phase)
        SaveSetting("ANSoft", "BigProducer", "SSn", Sisan)
        SaveSetting("ANSoft", "BigProducer", "Y", Nen)
        SaveSetting("ANSoft", "BigProducer", "M", Tsuki)
        SaveSetting("ANSoft", "BigProducer", "W", Syuu)
        SaveSetting("ANSoft", "BigProducer", "GR", Gyara)
        SaveSetting("ANSoft", "BigProducer", "GoalY", GoalNen)
        SaveSetting("ANSoft", "BigProducer", "GoalM", GoalTsuki)
        For I As Integer = 0 To Emp
            SaveSetting("ANSoft", "BigProducer", "Name" & Hex(I), IdolName(I))
            SaveSetting("ANSoft", "BigProducer", "Fun1" & Hex(I), Fun1(I))
            SaveSetting("ANSoft", "BigProducer", "Fun2" & Hex(I), Fun2(I))
            SaveSetting("ANSoft", "BigProducer", "Motiv" & Hex(I), Motivation(I))
        Next
        For I As Integer = 1 To 10
            SaveSetting("ANSoft", "BigProducer", "Face" & Hex(I), IdolFaceNumber(I))
        Next
        SaveSetting("ANSoft", "BigProducer", "myMyouji", myMyouji)
        SaveSetting("ANSoft", "BigProducer", "myNamae", myNamae)
        SaveSetting("ANSoft", "BigProducer", "ProductionName", ProductionName)
    End Sub
    ''' <summary>
    ''' Returns Fun2 / Fun1 * 10000 truncated, which is the fan figure shown in Disp: 50 / 100 gives
    ''' 5000. It has no As clause, so the result comes back as Object.
    ''' </summary>
    Public Function ToukeiFun(ByVal T As Integer)
        Return Int(Fun2(T) / Fun1(T) * 10000)
    End Function

    ''' <summary>
    ''' The ratio Fun2 / Fun1 is used as the success probability in most events. For example, 50 /
    ''' 100 gives 0.5.
    ''' </summary>
    Public Function Daritsu(ByVal T As Integer) As Single
        Return Fun2(T) / Fun1(T)
    End Function

End Module
