Public Class StartTests
    <Fact>
    Public Sub LoadsPicturesMenuAndTimerThenTicksAdvanceGameTime()
        Using g As New Game()
            Dim t0 As Integer = CInt(g.GetValue("m_GameTime"))
            Dim sw = Diagnostics.Stopwatch.StartNew()
            g.Tick(10)
            Console.WriteLine("10 ticks ms=" & sw.ElapsedMilliseconds)
            Assert.Equal(t0 + 10, CInt(g.GetValue("m_GameTime")))
        End Using
    End Sub
End Class
