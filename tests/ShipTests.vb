''' <summary>
''' Drives the ship through keys and ticks: picking a ship, moving within the screen clamps, firing,
''' losing lives, and the explosion that follows a hit. A hit is triggered by setting
''' ch_Jiki1_1_BonBon to 1. Each test then ticks a fixed count so the effects have time to happen
''' before it checks them.
''' </summary>
Public Class ShipTests

    <Fact>
    Public Sub ArrowsPickShipsOnlyInTheSelectWindowAndZXCPickAnyTime()
        Using g As New Game()
            ' Arrows pick ships only while m_GameTime is in the select window, and -1000 is inside
            ' it. Right gives 2, Up gives 3 and Left gives 1.
            g.SetValue("m_GameTime", -1000)
            g.Press(Keys.Right)
            Assert.Equal(2, g.Int("m_Jiki_No"))
            g.Press(Keys.Up)
            Assert.Equal(3, g.Int("m_Jiki_No"))
            g.Press(Keys.Left)
            Assert.Equal(1, g.Int("m_Jiki_No"))

            g.SetValue("m_GameTime", 500)
            ' At 500, Right no longer picks, but X, C and Z pick 2, 3 and 1.
            g.Press(Keys.Right)
            Assert.Equal(1, g.Int("m_Jiki_No"))
            g.Press(Keys.X)
            Assert.Equal(2, g.Int("m_Jiki_No"))
            g.Press(Keys.C)
            Assert.Equal(3, g.Int("m_Jiki_No"))
            g.Press(Keys.Z)
            Assert.Equal(1, g.Int("m_Jiki_No"))
        End Using
    End Sub

    <Fact>
    Public Sub ArrowMovesTheShipWhileHeldAndTheScreenClampsHoldIt()
        Using g As New Game()
            g.StartRun(1000)
            g.SetValue("ch_Jiki1_1_Px", 400)
            g.SetValue("ch_Jiki1_1_Py", 300)
            g.Press(Keys.Right)
            g.Tick()
            Dim moved As Integer = g.Int("ch_Jiki1_1_Px")
            Assert.True(moved > 400)
            g.Release(Keys.Right)
            g.Tick()
            ' The ship moves only while the key is held; after release, a tick leaves x unchanged.
            Assert.Equal(moved, g.Int("ch_Jiki1_1_Px"))

            g.SetValue("ch_Jiki1_1_Px", 795)
            g.SetValue("ch_Jiki1_1_Py", 5)
            g.Press(Keys.Right)
            g.Press(Keys.Up)
            g.Tick(2)
            ' Starting from (795, 5), two ticks of Right and Up would pass the edges, so x clamps
            ' at 800 and y at 0.
            Assert.Equal(800, g.Int("ch_Jiki1_1_Px"))
            Assert.Equal(0, g.Int("ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub SpaceFiresShotsThatMoveRightNKeepsFiringAndMStops()
        Using g As New Game()
            g.StartRun(1000)
            g.Press(Keys.Space)
            g.Tick(3)
            Dim active = DirectCast(g.GetValue("ch_Jiki1_1_Shot1_1_Active"), Integer())
            ' Shots live in slot arrays; IndexOf finds the first slot that is active after three
            ' ticks of held fire.
            Dim shot As Integer = Array.IndexOf(active, 1)
            Assert.True(shot >= 0)
            Dim x As Integer = DirectCast(g.GetValue("ch_Jiki1_1_Shot1_1_Px"), Integer())(shot)
            g.Tick()
            Assert.True(DirectCast(g.GetValue("ch_Jiki1_1_Shot1_1_Px"), Integer())(shot) > x)

            g.Release(Keys.Space)
            ' Releasing Space clears the held-fire flag. N then sets it and M clears it.
            Assert.Equal(0, g.Int("ch_Jiki1_1_Shot1_1_Py_Ft"))
            g.Press(Keys.N)
            Assert.Equal(1, g.Int("ch_Jiki1_1_Shot1_1_Py_Ft"))
            g.Press(Keys.M)
            Assert.Equal(0, g.Int("ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub

    <Fact>
    Public Sub HitsTakeLivesAndTheLastStartsGameOverThenTenLivesReturn()
        Using g As New Game()
            g.StartRun(2500)
            g.SetValue("m_Jiki_Suu", 2)
            g.SetValue("ch_Jiki1_1_BonBon", 1)
            g.Tick(21)
            ' Twenty-one ticks after the hit flag, one life is gone (2 to 1). The 60 extra ticks
            ' separate the first hit from the second.
            Assert.Equal(1, g.Int("m_Jiki_Suu"))
            g.Tick(60)
            g.SetValue("ch_Jiki1_1_BonBon", 1)
            g.Tick(21)
            Assert.Equal(0, g.Int("m_Jiki_Suu"))
            ' Losing the last life sets ch_Jiki1_1_Active to 2. After 181 more ticks it is 1
            ' again, with lives restored to 10.
            Assert.Equal(2, g.Int("ch_Jiki1_1_Active"))
            g.Tick(181)
            Assert.Equal(1, g.Int("ch_Jiki1_1_Active"))
            Assert.Equal(10, g.Int("m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub OMakesTheShipInvincibleAndPEndsIt()
        Using g As New Game()
            g.StartRun(2500)
            g.Press(Keys.O)
            g.SetValue("ch_Jiki1_1_BonBon", 1)
            g.Tick(25)
            ' After O, the hit leaves the count at 10 even after 25 ticks.
            Assert.Equal(10, g.Int("m_Jiki_Suu"))
            g.Press(Keys.P)
            ' The hit flag is not set again after P, yet a life is expected to go within 21 ticks
            ' (10 to 9).
            g.Tick(21)
            Assert.Equal(9, g.Int("m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub AHitOnTheShipSpawnsItsExplosionParticles()
        Using g As New Game()
            g.StartRun(2500)
            g.SetValue("ch_Jiki1_1_BonBon", 1)
            g.Tick(12)
            Dim particles = DirectCast(g.GetValue("ch_Jiki1_1_Bakuhatuen1_1_0_active"), Integer())
            ' Twelve ticks after the hit, at least one explosion particle slot is active.
            Assert.Contains(1, particles)
        End Using
    End Sub

End Class
