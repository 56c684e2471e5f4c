''' <summary>
''' Drives the context-menu items and their key and mouse shortcuts on a live Form1, then reads the
''' fields or properties each click or key changes. Each test builds its own Game, which opens a
''' fresh Form1 and disposes it at the end of the Using block. Tests that need a run in progress
''' call StartRun first, so the clock is already past the title and select screens.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub TimerItemsSetTheIntervalAndClearTheirSiblings()
        Using g As New Game()
            ' The timer items act as one exclusive group: a click sets Timer.Interval and unchecks
            ' whichever item was chosen before.
            g.Item("Timer20ToolStripMenuItem").PerformClick()
            Assert.Equal(20, g.Timer.Interval)
            g.Item("Timer50ToolStripMenuItem").PerformClick()
            Assert.Equal(50, g.Timer.Interval)
            Assert.False(g.Item("Timer20ToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub PlayerItemsSetTheLives()
        Using g As New Game()
            g.Item("JikiSuu3ToolStripMenuItem").PerformClick()
            Assert.Equal(3, g.Int("m_Jiki_Suu"))
            g.Item("JikiSuu10ToolStripMenuItem").PerformClick()
            Assert.Equal(10, g.Int("m_Jiki_Suu"))
            ' The lives items form an exclusive group in the same way, so the earlier choice ends
            ' up unchecked.
            Assert.False(g.Item("JikiSuu3ToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub BackShotItemsPickTheBackgroundAndLCyclesIt()
        Using g As New Game()
            ' With m_Back_No at 0, L leaves it unchanged, so L only cycles once a background has
            ' been picked.
            g.Press(Keys.L)
            Assert.Equal(0, g.Int("m_Back_No"))
            g.Item("BackShotNo6ToolStripMenuItem").PerformClick()
            Assert.Equal(6, g.Int("m_Back_No"))
            ' L steps 6 to 7 and then wraps 7 back to 1, not to 0.
            g.Press(Keys.L)
            Assert.Equal(7, g.Int("m_Back_No"))
            g.Press(Keys.L)
            Assert.Equal(1, g.Int("m_Back_No"))
        End Using
    End Sub

    <Fact>
    Public Sub JikiTypeItemsPickTheShip()
        Using g As New Game()
            g.Item("JikiTYPE3ToolStripMenuItem").PerformClick()
            Assert.Equal(3, g.Int("m_Jiki_No"))
            g.Item("JikiTYPE2ToolStripMenuItem").PerformClick()
            Assert.Equal(2, g.Int("m_Jiki_No"))
            Assert.False(g.Item("JikiTYPE3ToolStripMenuItem").Checked)
        End Using
    End Sub

    <Fact>
    Public Sub MousePlaySteersAndFiresOnlyWhileOn()
        Using g As New Game()
            g.StartRun(500)
            ' With mouse play off, a move to (300, 200) must not put the ship at the position the
            ' mouse would give.
            g.Item("MousePlayOffToolStripMenuItem").PerformClick()
            g.Call("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 300, 200, 0))
            Assert.NotEqual(210, g.Int("ch_Jiki1_1_Px"))

            g.Item("MousePlayOnToolStripMenuItem").PerformClick()
            ' Worked numbers: the cursor at (300, 200) puts the ship at (210, 180), 90 left of and
            ' 20 above the cursor.
            g.Call("OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 300, 200, 0))
            Assert.Equal(210, g.Int("ch_Jiki1_1_Px"))
            Assert.Equal(180, g.Int("ch_Jiki1_1_Py"))
            ' Each click toggles ch_Jiki1_1_Shot1_1_Py_Ft: the first sets it to 1 and the second
            ' sets it back to 0.
            g.Call("OnClick", EventArgs.Empty)
            Assert.Equal(1, g.Int("ch_Jiki1_1_Shot1_1_Py_Ft"))
            g.Call("OnClick", EventArgs.Empty)
            Assert.Equal(0, g.Int("ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub

    <Fact>
    Public Sub BlinkFollowsItsItemF9F10AndDoubleClick()
        Using g As New Game()
            ' The item sets Tenmetu to 1. F9 then clears it, F10 sets it, and a double click
            ' toggles it from 1 back to 0.
            g.Item("JikiTenmetuToolStripMenuItem").PerformClick()
            Assert.Equal(1, g.Int("Tenmetu"))
            g.Press(Keys.F9)
            Assert.Equal(0, g.Int("Tenmetu"))
            g.Press(Keys.F10)
            Assert.Equal(1, g.Int("Tenmetu"))
            g.Call("OnDoubleClick", EventArgs.Empty)
            Assert.Equal(0, g.Int("Tenmetu"))
        End Using
    End Sub

    <Fact>
    Public Sub TitleBarFollowsItsItemF11AndF12()
        Using g As New Game()
            ' The item toggles between Sizable and None. F11 sets Sizable and F12 sets None.
            g.Item("TitleBarToolStripMenuItem").PerformClick()
            Assert.Equal(FormBorderStyle.Sizable, g.Form.FormBorderStyle)
            g.Item("TitleBarToolStripMenuItem").PerformClick()
            Assert.Equal(FormBorderStyle.None, g.Form.FormBorderStyle)
            g.Press(Keys.F11)
            Assert.Equal(FormBorderStyle.Sizable, g.Form.FormBorderStyle)
            g.Press(Keys.F12)
            Assert.Equal(FormBorderStyle.None, g.Form.FormBorderStyle)
        End Using
    End Sub

    <Fact>
    Public Sub StopPausesAndResumesTheTimer()
        Using g As New Game()
            ' Stop toggles Timer.Enabled, so a second click resumes ticking.
            g.Item("StopToolStripMenuItem").PerformClick()
            Assert.False(g.Timer.Enabled)
            g.Item("StopToolStripMenuItem").PerformClick()
            Assert.True(g.Timer.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub GameStartStage3GoesBackToTheTitle()
        Using g As New Game()
            ' From the middle of a run this item resets to background 0 and clock -1600, the same
            ' state StageTests expects at the end of a run.
            g.StartRun(3000)
            g.Item("GameStartStage3ToolStripMenuItem").PerformClick()
            Assert.Equal(0, g.Int("m_Back_No"))
            Assert.Equal(-1600, g.Int("m_GameTime"))
        End Using
    End Sub

    <Fact>
    Public Sub ExitAndEscapeCloseTheWindow()
        Using g As New Game()
            ' Exit and Escape both dispose the form. Each path gets its own Game because the first
            ' form is gone after Exit.
            g.Item("ExitToolStripMenuItem").PerformClick()
            Assert.True(g.Form.IsDisposed)
        End Using
        Using g As New Game()
            g.Press(Keys.Escape)
            Assert.True(g.Form.IsDisposed)
        End Using
    End Sub

End Class
