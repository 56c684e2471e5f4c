Imports System.Reflection
Imports LaserFlightBattler03

Public Class StartTests

    <Fact>
    Public Sub LoadsEveryPictureSetsMenuAndTimerTicksAdvanceGameTime()
        Using g As New Game()
            Dim boxes = GetType(Form1).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
                .Where(Function(f) f.FieldType Is GetType(PictureBox)) _
                .Select(Function(f) DirectCast(f.GetValue(g.Form), PictureBox)) _
                .Where(Function(b) b.Name.StartsWith("Pic")).ToList()
            ' Expects 266 picture boxes whose names start with Pic, each with an image loaded.
            Assert.Equal(266, boxes.Count)
            Assert.All(boxes, Sub(b) Assert.NotNull(b.Image))
            Assert.Same(g.GetValue("ContextMenuStrip1"), g.Form.ContextMenuStrip)
            Assert.True(g.Timer.Enabled)

            Dim start As Integer = g.Int("m_GameTime")
            Dim until As Date = Date.Now.AddSeconds(5)
            ' Pumps messages for up to five seconds so the real timer, not Tick, advances
            ' m_GameTime by at least 3.
            Do While g.Int("m_GameTime") < start + 3 AndAlso Date.Now < until
                Application.DoEvents()
            Loop
            Assert.True(g.Int("m_GameTime") >= start + 3)
        End Using
    End Sub

    <Fact>
    Public Sub SPausesAndAResumes()
        Using g As New Game()
            ' S disables the timer and A enables it again.
            g.Press(Keys.S)
            Assert.False(g.Timer.Enabled)
            g.Press(Keys.A)
            Assert.True(g.Timer.Enabled)
        End Using
    End Sub

End Class
