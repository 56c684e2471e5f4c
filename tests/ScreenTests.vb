''' <summary>
''' Checks screens tied to the clock: the title at -1500, the ship-select picture at -1000, and the
''' clear banner and staff roll late in a run.
''' </summary>
Public Class ScreenTests

    <Fact>
    Public Sub TitleThenSelectScreenShowsThePickedShip()
        Using g As New Game()
            g.SetValue("m_GameTime", -1500)
            Assert.True(Game.Painted(Sub(c) g.Call("DisplayOp_Cg1_1_1", c)) > 0)

            g.SetValue("m_GameTime", -1000)
            g.Press(Keys.Right)
            Dim picture = DirectCast(DirectCast(g.GetValue("PicJikiSelect02"), PictureBox).Image, Bitmap)
            Using canvas As New Bitmap(1280, 720)
                g.Call("DisplayJikiSelect1_1_1", canvas)
                ' The picked ship's picture is expected at the canvas centre: pixel (0, 0) of
                ' PicJikiSelect02 must appear at (640, 360).
                Assert.Equal(picture.GetPixel(0, 0), canvas.GetPixel(640, 360))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ClearBannerAndStaffRollShowAtTheirTimes()
        Using g As New Game()
            g.StartRun(7700)
            ' At 7700 the banner draws nothing; by 7850 it paints.
            Assert.Equal(0, Game.Painted(Sub(c) g.Call("DisplayGameClear1_1_1", c)))
            g.SetValue("m_GameTime", 7850)
            Assert.True(Game.Painted(Sub(c) g.Call("DisplayGameClear1_1_1", c)) > 0)

            g.SetValue("m_GameTime", 10998)
            g.Tick(2)
            ' Two ticks from 10998 put the roll at 819, and 100 more ticks take it to 719, one
            ' pixel up per tick.
            Assert.Equal(819, g.Int("ch_StaffRoll1_1_Py"))
            g.Tick(100)
            Assert.Equal(719, g.Int("ch_StaffRoll1_1_Py"))
            Assert.True(Game.Painted(Sub(c) g.Call("DrawStaffRoll1_1_1", c)) > 0)
        End Using
    End Sub

End Class
