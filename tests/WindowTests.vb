Imports System.Text.RegularExpressions

Public Class WindowTests

    <Fact>
    Public Sub AboutVersionNoShowsTheVersionWindowAgainAfterClosing()
        Using g As New Game()
            For Each time As Integer In {1, 2}
                g.Item("VersionNoToolStripMenuItem").PerformClick()
                ' Single requires exactly one Version1 form to be open, so the form closed in the
                ' previous pass must be gone before the second click.
                Dim version As Form = Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Name = "Version1")
                Assert.True(version.Visible)
                Dim text As String = String.Join(" ", version.Controls.Cast(Of Control)().Select(Function(c) c.Text))
                ' The label joins the title with the version, so a four-part dotted number is
                ' expected in the text.
                Assert.Matches(New Regex("\d+\.\d+\.\d+\.\d+"), text)
                version.Close()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RankingRowsElevenAndTwentyOneShowDifferentScores()
        Using g As New Game()
            g.StartRun(8730)
            g.SetValue("m_Score", 20000)
            Using canvas As New Bitmap(1280, 720)
                g.Call("DisplayScoreRanking1_1_1", canvas, 8500, 9000, Color.Yellow)
                ' At 8730 the banner's base x is 1389 - 6 * 230 = 9. Row 11 heads the second column
                ' (base + 400) and row 21 the third (base + 800), both in the cell at y 110.
                Dim label As Integer
                Using font As New Font("Geneva", 10, FontStyle.Bold), measure = Graphics.FromImage(canvas)
                    ' The label width is measured so the scan starts past the row labels, whose
                    ' numbers 11 and 21 would differ anyway. That leaves only the score text to
                    ' make the columns differ.
                    label = CInt(Math.Ceiling(measure.MeasureString("Sc-No-11 : ", font).Width))
                End Using
                Dim differs As Boolean = False
                For x As Integer = 61 + label To 299
                    For y As Integer = 110 To 159
                        ' 409 and 809 are the base x of 9 plus the column offsets 400 and 800, so
                        ' each pixel of row 11 is compared with the matching pixel of row 21.
                        If canvas.GetPixel(409 + x, y) <> canvas.GetPixel(809 + x, y) Then differs = True
                    Next
                Next
                Assert.True(differs)
            End Using
        End Using
    End Sub

End Class
