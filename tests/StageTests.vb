''' <summary>
''' Runs stage events through the tick. Waves appear and move, and enemies are placed directly with
''' PutTeki1_1p. Shots, items and enemy fire are then checked in their slot arrays. Key clock values
''' are also checked: they start runs, record high scores, switch music tracks and return the game
''' to the title.
''' </summary>
Public Class StageTests

    <Fact>
    Public Sub WavesArePutOnScreenAndMove()
        Using g As New Game()
            g.StartRun(600)
            g.Tick()
            Dim active = DirectCast(g.GetValue("ch_Teki1_1_Active"), Integer())
            Dim px = DirectCast(g.GetValue("ch_Teki1_1_Px"), Integer())
            ' At 600, the first tick puts a wave into slot 0, and five more ticks lower its x.
            Assert.Equal(1, active(0))
            Dim x As Integer = px(0)
            g.Tick(5)
            Assert.True(px(0) < x)

            ' After InitData1_1 the clock jumps to 9600, where slot 0 is expected to be active
            ' again.
            g.Call("InitData1_1")
            g.SetValue("m_GameTime", 9600)
            g.Tick()
            Assert.Equal(1, active(0))
        End Using
    End Sub

    <Fact>
    Public Sub EnemyAtX900IsKilledByHeldFireAndScores()
        Using g As New Game()
            g.StartRun(2500)
            g.SetValue("ch_Jiki1_1_Px", 100)
            g.SetValue("ch_Jiki1_1_Py", 300)
            ' Enemy slot 20 goes to (900, 320), to the right of the ship at (100, 300), and Space
            ' is then held.
            g.Call("PutTeki1_1p", 20, 900, 320, 0, 0)
            g.Press(Keys.Space)
            Dim bonBon = DirectCast(g.GetValue("ch_Teki1_1_BonBon"), Integer())
            ' Up to 60 ticks of held fire must set the enemy's BonBon, and the score must already
            ' be positive by then.
            g.TickUntil(Function() bonBon(20) = 1, 60)
            Assert.Equal(1, bonBon(20))
            Assert.True(g.Int("m_Score") > 0)
            g.Release(Keys.Space)
            ' Twenty-five ticks later, slot 20 is free, m_Gekituisuu counts one kill and
            ' m_Score_p1 is positive.
            g.Tick(25)
            Assert.Equal(0, DirectCast(g.GetValue("ch_Teki1_1_Active"), Integer())(20))
            Assert.Equal(1, g.Int("m_Gekituisuu"))
            Assert.True(g.Int("m_Score_p1") > 0)
        End Using
    End Sub

    <Fact>
    Public Sub ItemsOfAKilledEnemyHomeInScoreAndSpeedUpUntilIStopsIt()
        Using g As New Game()
            g.StartRun(2500)
            g.SetValue("ch_Jiki1_1_Px", 100)
            g.SetValue("ch_Jiki1_1_Py", 300)
            g.Call("PutTeki1_1p", 20, 400, 320, 0, 0)
            ' BonBon is set directly, so items drop without any shooting.
            DirectCast(g.GetValue("ch_Teki1_1_BonBon"), Integer())(20) = 1
            g.TickUntil(Function() g.Int("m_Itemusuu") > 0, 150)
            Assert.True(g.Int("m_Itemusuu") > 0)
            ' Items are expected to head for the ship, shown by a positive
            ' ch_Item1_1_Jiki1_1_Speed.
            Assert.True(g.Int("ch_Item1_1_Jiki1_1_Speed") > 0)
            Dim score As Integer = g.Int("m_Score_p1")

            g.Press(Keys.I)
            Dim picked As Integer = g.Int("m_Itemusuu")
            g.TickUntil(Function() g.Int("m_Itemusuu") > picked, 150)
            Assert.Equal(0, g.Int("ch_Item1_1_Jiki1_1_Speed"))
            Assert.True(g.Int("m_Score_p1") > score)
        End Using
    End Sub

    <Fact>
    Public Sub RobotShotNearTheRightEdgeLivesAndOnePastTheBoundIsRemoved()
        Using g As New Game()
            g.StartRun(7000)
            Dim robotX = DirectCast(g.GetValue("ch_Teki1_1_Px"), Integer())
            ' Worked numbers: robot x 1407 gives shot x 1260 and robot x 1507 gives 1360, an
            ' offset of -147. After one tick the 1260 shot stays active and the 1360 shot is
            ' removed, so the right-hand bound lies between them.
            robotX(34) = 1407
            g.Call("PutTeki1_1_V3_Val1_0_0", 34, 0)
            robotX(34) = 1507
            g.Call("PutTeki1_1_V3_Val1_0_0", 34, 1)
            Dim shotX = DirectCast(g.GetValue("ch_Teki1_1_V3_Val1_0_0_x"), Double(,))
            Assert.Equal(1260.0, shotX(34, 0))
            Assert.Equal(1360.0, shotX(34, 1))
            g.Tick()
            Dim active = DirectCast(g.GetValue("ch_Teki1_1_V3_Val1_0_0_active"), Integer(,))
            Assert.Equal(1, active(34, 0))
            Assert.Equal(0, active(34, 1))
        End Using
    End Sub

    <Fact>
    Public Sub EnemyRingsFireOnLaterStagesToo()
        Using g As New Game()
            g.StartRun(3000)
            ' Setting m_Back_No to 2 checks that enemy 28's ring fire also happens on a background
            ' other than the first.
            g.SetValue("m_Back_No", 2)
            g.Call("PutTeki1_1p", 28, 500, 300, 0, 0)
            Dim active = DirectCast(g.GetValue("ch_Teki1_1_V18_108_En_T_Val0_0_0_active"), Integer(,))
            g.TickUntil(Function() active(28, 0) = 1, 30)
            Assert.Equal(1, active(28, 0))
        End Using
    End Sub

    <Fact>
    Public Sub ArmShotsOfEnemy19KeepTheHeadingTheyAreFiredWith()
        Using g As New Game()
            g.StartRun(3000)
            g.Call("PutTeki1_1_V7_Val0_0_0", 19, 0)
            Dim heading = DirectCast(g.GetValue("ch_Teki1_1_V7_Val0_0_0_dr"), Double(,))
            Dim fired As Double = heading(19, 0)
            g.Tick()
            ' One tick may change the heading by at most 0.3.
            Assert.InRange(heading(19, 0), fired - 0.3, fired + 0.3)
        End Using
    End Sub

    <Fact>
    Public Sub FarBackgroundRestartsSlowAfterTime10600()
        Using g As New Game()
            g.StartRun(10700)
            g.SetValue("ch_Back0_0_0_Px", -100)
            g.Tick()
            ' Past 10600, the far background moves from -100 by at most 5 in one tick.
            Assert.InRange(g.Int("ch_Back0_0_0_Px"), -105, -100)
        End Using
    End Sub

    <Fact>
    Public Sub RunStartsUpdatesHighScoresAndReturnsToTitle()
        Using g As New Game()
            g.SetValue("m_GameTime", -802)
            ' The tick at -802 starts a run: m_Back_No becomes 1 and the clock becomes 199, which
            ' is the state StartRun relies on.
            g.Tick()
            Assert.Equal(1, g.Int("m_Back_No"))
            Assert.Equal(199, g.Int("m_GameTime"))

            g.SetValue("m_Score_p1", 500)
            g.SetValue("m_GameTime", 8999)
            g.Tick()
            ' The tick at 8999 copies the higher m_Score_p1 into m_HiScore_p1. At 18599 the same
            ' happens, and the run ends at background 0 with the clock at -1600.
            Assert.Equal(500, g.Int("m_HiScore_p1"))

            g.SetValue("m_Score_p1", 700)
            g.SetValue("m_GameTime", 18599)
            g.Tick()
            Assert.Equal(700, g.Int("m_HiScore_p1"))
            Assert.Equal(0, g.Int("m_Back_No"))
            Assert.Equal(-1600, g.Int("m_GameTime"))
        End Using
    End Sub

    <Fact>
    Public Sub EachMusicCueStartsItsTrack()
        Using g As New Game()
            Dim playing = Sub(track As Integer)
                              ' Each cue must name its track and the file must exist under the
                              ' directory that Game sets as current.
                              Assert.Equal("sound/SoundBgm03_" & track & ".wav", g.Music())
                              Assert.True(IO.File.Exists(g.Music()))
                          End Sub
            ' Tracks are 0 on the title, 1 after 201, 2 after 9601 and 3 after 14601, each checked
            ' two ticks after the jump.
            g.Tick(3)
            playing(0)
            g.StartRun(201)
            g.Tick(2)
            playing(1)
            g.SetValue("m_GameTime", 9601)
            g.Tick(2)
            playing(2)
            g.SetValue("m_GameTime", 14601)
            g.Tick(2)
            playing(3)
        End Using
    End Sub

End Class
