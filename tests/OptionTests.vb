''' <summary>
''' Checks the Option switches. Each menu item or key pair drives an integer flag, and the drawing
''' routine that flag governs paints only while the flag is 1. Playing gives the routines a run in
''' progress, and Game.Painted counts the nonzero pixels each routine leaves on a blank canvas.
''' </summary>
Public Class OptionTests

    ''' <summary>
    ''' Clicks an Option item twice from its unchecked start and checks that its flag follows the
    ''' check and that the routine it governs draws only while the flag is 1.
    ''' </summary>
    Private Shared Sub AssertSwitches(ByVal g As Game, ByVal item As String, ByVal flag As String, ByVal draw As Action(Of Bitmap))
        ' Precondition: the item starts unchecked with its flag at 0, so the first click turns it
        ' on and the second turns it off.
        g.Item(item).PerformClick()
        Assert.Equal(1, g.Int(flag))
        Assert.True(Game.Painted(draw) > 0)
        g.Item(item).PerformClick()
        Assert.Equal(0, g.Int(flag))
        Assert.Equal(0, Game.Painted(draw))
    End Sub

    Private Shared Function Playing() As Game
        Dim g As New Game()
        g.StartRun(1000)
        ' m_Jiki_Suu is fixed at 3 so every test here starts from the same count.
        g.SetValue("m_Jiki_Suu", 3)
        Return g
    End Function

    <Fact>
    Public Sub GageSwitchesTheGauge()
        Using g = Playing()
            AssertSwitches(g, "GageToolStripMenuItem", "m_Gage_On", Sub(c) g.Call("Draw_Gage1_1_1", c))
        End Using
    End Sub

    <Fact>
    Public Sub ScoreSwitchesTheScoreLines()
        Using g = Playing()
            AssertSwitches(g, "ScoreToolStripMenuItem", "m_Score_On", Sub(c) g.Call("DisplayScore1_1_1", c))
        End Using
    End Sub

    <Fact>
    Public Sub JikiSuuGageSwitchesTheLifeIcons()
        Using g = Playing()
            AssertSwitches(g, "JikiSuuGageToolStripMenuItem", "m_Jiki_Suu_Gage_On", Sub(c) g.Call("DrawJikiSuu1_1_1", c, 600))
        End Using
    End Sub

    <Fact>
    Public Sub StaffRollKazarigataSwitchesTheStaffRollShips()
        Using g = Playing()
            ' Puts the staff-roll position inside the 1280 by 720 canvas that Painted inspects.
            g.SetValue("ch_StaffRoll1_1_Px", 390)
            g.SetValue("ch_StaffRoll1_1_Py", 300)
            Dim ship As Image = DirectCast(g.GetValue("PicKz_Stf_1_0"), PictureBox).Image
            AssertSwitches(g, "StaffRollKazarigataToolStripMenuItem1", "m_Kz_Staff_Roll_On", Sub(c) g.Call("Draw_Kz_Stf1_0", c, ship))
        End Using
    End Sub

    <Fact>
    Public Sub FunctionAndLetterKeysSwitchTheirFlags()
        Using g As New Game()
            For Each pair In {Tuple.Create(Keys.F2, Keys.F1, "m_Gage_On"), Tuple.Create(Keys.F4, Keys.F3, "m_Jiki_Suu_Gage_On"),
                              Tuple.Create(Keys.F6, Keys.F5, "m_Score_On"), Tuple.Create(Keys.F8, Keys.F7, "m_Filter_On"),
                              Tuple.Create(Keys.T, Keys.Y, "m_Laser_On"), Tuple.Create(Keys.U, Keys.I, "m_SpeedUp_On"),
                              Tuple.Create(Keys.E, Keys.R, "m_Lock_Mk")}
                ' The off key is pressed first, so the on key's effect is checked from a known 0
                ' whatever the flag's starting value.
                g.Press(pair.Item2)
                Assert.Equal(0, g.Int(pair.Item3))
                g.Press(pair.Item1)
                Assert.Equal(1, g.Int(pair.Item3))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub QAndWSwitchTheSwingingShotOffsets()
        Using g As New Game()
            ' W clears D2_1D and Q sets it.
            g.Press(Keys.W)
            Assert.Equal(0, g.Int("D2_1D"))
            g.Press(Keys.Q)
            Assert.Equal(1, g.Int("D2_1D"))
        End Using
    End Sub

End Class
