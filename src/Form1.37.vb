' Turns keyboard, mouse and menu input for the game form into changes to shared fields such as the
' arrow flags, m_Jiki_No, m_Back_No, the display flags and Timer1's settings. None of these
' handlers draws or moves anything itself; they only set values that other members of Form1 read.
' Many actions depend on m_GameTime: from -1200 to 200 the arrow keys choose m_Jiki_No, from 201
' upward they raise movement flags, and the cursor moves the position only from 201 to 8000.
' Key-down and key-up handlers work in pairs, setting a flag or counter on press and clearing it
' on release, and each menu option group unchecks its siblings by hand so at most one item stays
' checked.
Option Strict On
Option Explicit On
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Dispatches on e.KeyCode alone, so modifier keys held with a key do not change which case
    ''' runs. Holding a key repeats KeyDown, which is what lets the counters in the arrow cases
    ''' climb step by step, while Form1_KeyUp runs once on release.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode

            Case Keys.Up    '↑

                ' Above m_GameTime 200 the up arrow raises Keys_Up and ramps two counters with
                ' each repeated KeyDown: ch_Jiki1_1_Sx1_2 steps 0, 4, 8, 12 and stops because 12
                ' is above 10, while ch_Jiki1_1_Sy1_2 steps 0, 5, 10, 15, 20 and stops because 20
                ' is above 16. A counter that starts outside its range, such as a negative one, is
                ' never raised here.
                If m_GameTime >= 201 Then
                    Keys_Up = 1
                    If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 10 Then ch_Jiki1_1_Sx1_2 += 4
                    If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 16 Then ch_Jiki1_1_Sy1_2 += 5
                End If

                ' From -1200 to 200 the arrows choose m_Jiki_No instead: up and down both give 3,
                ' left gives 1 and right gives 2. The two m_GameTime ranges do not overlap, so one
                ' press either ramps or selects, never both.
                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Down  '↓

                ' Same ramp as the up arrow but on the _1 pair of counters, so up and down keep
                ' separate counters and Form1_KeyUp resets each pair only when its own key is
                ' released.
                If m_GameTime >= 201 Then
                    Keys_Down = 1
                    If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 10 Then ch_Jiki1_1_Sx1_1 += 4
                    If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 16 Then ch_Jiki1_1_Sy1_1 += 5
                End If

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 3
                End If

            Case Keys.Left  '←
                ' Left and right only raise a flag; unlike up and down they keep no counter.
                If m_GameTime >= 201 Then Keys_Left = 1

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 1
                End If

            Case Keys.Right '→
                If m_GameTime >= 201 Then Keys_Right = 1

                If m_GameTime >= -1200 And m_GameTime <= 200 Then
                    m_Jiki_No = 2
                End If

            Case Keys.Space 'ｽﾍﾟｰｽﾊﾞｰ

                ' Space sets the shot flag only while a type is chosen (m_Jiki_No of 1 or more);
                ' Form1_KeyUp clears it on release under the same condition, so firing lasts as
                ' long as the key is held.
                If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1

            Case Keys.B

            Case Keys.N

                ' N sets the same shot flag as Space but has no release case in Form1_KeyUp, so
                ' the flag stays set until M, a Space release or the second click counted in
                ' Form1_Click clears it.
                If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1
            Case Keys.M

                ' M clears the shot flag whether Space, N or a click set it, again only while
                ' m_Jiki_No is 1 or more.
                If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 0

            ' T/Y, U/I and O/P are on/off pairs that write 1 or 0 to a flag; pressing the same key
            ' again leaves the value as it is.
            Case Keys.T

                m_Laser_On = 1

            Case Keys.Y

                m_Laser_On = 0

            Case Keys.U

                m_SpeedUp_On = 1

            Case Keys.I

                m_SpeedUp_On = 0

            Case Keys.O
                m_Muteki_On = 1

            Case Keys.P

                m_Muteki_On = 0

            Case Keys.L 'LOCK/F/

                ' L steps m_Back_No through 1 to 7 and back to 1: 6 becomes 7, while 7 becomes 8
                ' and is reset to 1. A value of 8 goes to 9 and is also reset to 1. When m_Back_No
                ' is 0, as right after GameStartStage3ToolStripMenuItem_Click, or any value
                ' outside 1 to 8, L does nothing until a BackShotNo menu item sets it.
                If m_Back_No >= 1 And m_Back_No <= 8 Then
                    m_Back_No += 1
                    If m_Back_No >= 8 Then m_Back_No = 1    'm_BackPatern_Ct End.
                End If

            Case Keys.Q

                ' Q/W and E/R are further 1/0 pairs, for D2_1D and m_Lock_Mk.
                D2_1D = 1
            Case Keys.W

                D2_1D = 0
            Case Keys.E

                m_Lock_Mk = 1
            Case Keys.R

                m_Lock_Mk = 0
            Case Keys.Z

                ' Z, X and C set m_Jiki_No directly at any m_GameTime, unlike the arrow keys,
                ' which select only inside the -1200 to 200 window.
                m_Jiki_No = 1
            Case Keys.X

                m_Jiki_No = 2
            Case Keys.C

                m_Jiki_No = 3
            Case Keys.S
                ' S stops and A restarts Timer1; the Enabled checks mean a repeated press leaves
                ' the timer as it already is.
                If (Timer1.Enabled = True) Then Timer1.Enabled = False
            Case Keys.A
                If (Timer1.Enabled = False) Then Timer1.Enabled = True


            ' F1 to F8 write 0 or 1 to display flags: F1 and F5 write 0, F2 and F6 write 1, F3
            ' writes 0 and F4 writes 1 to m_Jiki_Suu_Gage_On, and F7 writes 0 and F8 writes 1 to
            ' m_Filter_On.
            Case Keys.F1    'ｹﾞｰｼﾞ非表示
                m_Gage_On = 0
            Case Keys.F2    'ｹﾞｰｼﾞ表示
                m_Gage_On = 1
            Case Keys.F3    '機数ｹﾞｰｼﾞ表示
                m_Jiki_Suu_Gage_On = 0
            Case Keys.F4    '機数ｹﾞｰｼﾞ非表示
                m_Jiki_Suu_Gage_On = 1

            Case Keys.F5    'ScoreLight 非表示 

                m_Score_On = 0
            Case Keys.F6    'ScoreLight 表示

                m_Score_On = 1
            Case Keys.F7   'ﾌｨﾙﾀON
                m_Filter_On = 0
            Case Keys.F8
                m_Filter_On = 1

            ' F9 and F10 set Tenmetu to 0 and 1, the same flag Form1_DoubleClick toggles and
            ' JikiTenmetuToolStripMenuItem_Click sets.
            Case Keys.F9

                '***F9押しで点滅化

                Tenmetu = 0

            Case Keys.F10

                Tenmetu = 1

            Case Keys.F11

                ' F11 and F12 switch the window between a sizable frame and no border, the same
                ' two styles TitleBarToolStripMenuItem_Click picks; the menu item's check mark is
                ' not updated here.
                FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

            Case Keys.F12

                FormBorderStyle = Windows.Forms.FormBorderStyle.None

            Case Keys.Escape

                ' Stops sound playing through My.Computer.Audio first, then closes the form
                ' through the normal Close path, which raises the form's closing events.
                My.Computer.Audio.Stop() 'ハンディ
                Me.Close()
            ' The cases from here down name keys with no action, so pressing them changes nothing;
            ' they behave the same as keys not listed at all.
            Case Keys.PageUp
            Case Keys.PageDown
            Case Keys.End
            Case Keys.Home
            Case Keys.D
            Case Keys.F
            Case Keys.G
            Case Keys.H
            Case Keys.J
            Case Keys.K
            Case Keys.V
            Case Keys.LWin
            Case Keys.RWin
            Case Keys.Apps
            Case Keys.IMEAccept Or Keys.B
            Case Keys.Sleep
            Case Keys.NumPad0
            Case Keys.NumPad1
            Case Keys.NumPad2
            Case Keys.NumPad3
            Case Keys.NumPad4
            Case Keys.NumPad5
            Case Keys.NumPad6
            Case Keys.NumPad7
            Case Keys.NumPad8
            Case Keys.NumPad9
            Case Keys.Multiply
            Case Keys.Add
            Case Keys.Separator
            Case Keys.Subtract
            Case Keys.Decimal
            Case Keys.Divide
        End Select


    End Sub

    ''' <summary>
    ''' Undoes what Form1_KeyDown set on press for the keys that hold state: arrow flags go back to
    ''' 0, the up and down counters are reset so the next press ramps from 0 again, and Space clears
    ''' the shot flag. Keys without a case here, such as N or T, keep the value they set.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        Select Case e.KeyCode

            Case Keys.Up
                Keys_Up = 0
                ' Each counter is first set to -1, and then (-1 > 0) = False holds, so it ends at
                ' 0 every time; 0 matters because Form1_KeyDown only ramps a counter that lies in
                ' 0 to 10 or 0 to 16.
                ch_Jiki1_1_Sx1_2 = -1
                If ch_Jiki1_1_Sx1_2 > 0 = False Then ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_2 = -1
                If ch_Jiki1_1_Sy1_2 > 0 = False Then ch_Jiki1_1_Sy1_2 = 0
            Case Keys.Down
                Keys_Down = 0
                ch_Jiki1_1_Sx1_1 = -1
                If ch_Jiki1_1_Sx1_1 > 0 = False Then ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sy1_1 = -1
                If ch_Jiki1_1_Sy1_1 > 0 = False Then ch_Jiki1_1_Sy1_1 = 0

            Case Keys.Left
                Keys_Left = 0
            Case Keys.Right
                Keys_Right = 0
            Case Keys.Space
                ' The flag is cleared only when m_Jiki_No is 1 or more, matching the condition on
                ' press.
                If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 0
        End Select


    End Sub

    '*****MOUSEサブルーチン*****

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        'ch_Jiki1_1

        If m_GameTime >= 201 And m_GameTime <= 8000 Then
            ' The cursor drives the position only between m_GameTime 201 and 8000 and only while
            ' mouse play is on; outside that, moving the mouse changes nothing.
            If m_Mouse_Play_On = 1 Then
                ' The position is the cursor in client coordinates minus a fixed offset: a cursor
                ' at (300, 200) gives ch_Jiki1_1_Px 210 and ch_Jiki1_1_Py 180. No clamping is
                ' done, so a cursor near the left or top edge yields negative values.
                ch_Jiki1_1_Px = e.X - 90
                ch_Jiki1_1_Py = e.Y - 20
            End If
        End If
        '*****賄い*****
    End Sub

    '*****MOUSE CLICKｻﾌﾞﾙｰﾁﾝ*****

    Private Sub Form1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

        ' Clicks act only while mouse play is on. Windows Forms raises Click before DoubleClick,
        ' so the first click of a double-click also runs this code.
        If m_Mouse_Play_On = 1 Then

            If m_GameTime >= -1200 And m_GameTime <= 8000 Then

                ' Click_Shot_No alternates firing: from 0 a click makes it 1 and sets the shot
                ' flag, and the next makes it 2, clears the flag and wraps it to 0. Mouse firing
                ' therefore toggles per click instead of following the button being held.
                Click_Shot_No += 1
                If Click_Shot_No = 1 Then
                    If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
                If Click_Shot_No = 2 Then
                    If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If
                If Click_Shot_No >= 2 Then Click_Shot_No = 0
                ' Every click in this window also moves the shot index on, wrapping to 0 when it
                ' reaches 12, so index 11 goes to 0.
                ch_Jiki1_1_Shot1_1_No += 1
                If ch_Jiki1_1_Shot1_1_No >= 12 Then ch_Jiki1_1_Shot1_1_No = 0
            End If

            ' Between m_GameTime -1200 and -800 clicks also cycle the chosen type. Click_Jiki_No
            ' runs 1 to 6, giving m_Jiki_No 1, 2, 3, 1, 2, 3; the seventh click reaches 7, leaves
            ' m_Jiki_No as it was and resets the counter to 0, so the eighth click gives 1 again.
            ' This window lies inside the one above, so these clicks also toggle the shot flag and
            ' advance the shot index.
            If m_GameTime >= -1200 And m_GameTime <= -800 Then
                Click_Jiki_No += 1
                ' Click_Jiki_No can only be 0 here if it was -1 before the increment; this handler
                ' never sets it negative.
                If Click_Jiki_No = 0 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 1 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 2 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 3 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No = 4 Then
                    m_Jiki_No = 1
                End If
                If Click_Jiki_No = 5 Then
                    m_Jiki_No = 2
                End If
                If Click_Jiki_No = 6 Then
                    m_Jiki_No = 3
                End If
                If Click_Jiki_No >= 7 Then Click_Jiki_No = 0
            End If

        End If

        '*****賄い*****
    End Sub
    '*****MOUSE ダブルクリック*****

    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles Me.DoubleClick

        ' Toggles Tenmetu between 0 and 1; any value other than 0 becomes 0.
        If Tenmetu = 0 Then
            Tenmetu = 1
        Else
            Tenmetu = 0
        End If

        '*****賄い*****
    End Sub

    '**************************************************************************
    '解放処理
    '**************************************************************************
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Closes the form by the same path as the Escape key, but without stopping audio first.
        Me.Close() '**********オリジナル****************

    End Sub
    Private Sub GameStartStage3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameStartStage3ToolStripMenuItem.Click

        ' InitData1_1 runs first, so the two assignments after it decide m_Back_No and m_GameTime
        ' whatever the call left in them.
        InitData1_1()

        m_Back_No = 0
        ' Starting at -1600 puts the game before every m_GameTime window used in this file: arrow
        ' selection and shot clicks begin at -1200, and click type cycling ends at -800. An
        ' m_Back_No of 0 leaves the L key inactive until a BackShotNo item is chosen.
        m_GameTime = -1600

    End Sub
    Private Sub VersionNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionNoToolStripMenuItem.Click
        ' Show opens Version1 without blocking, so the form and its timer keep running behind it.
        Version1.Show()

    End Sub

    Private Sub TitleBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitleBarToolStripMenuItem.Click

        ' Follows the item's Checked state as it stands when the handler runs: checked gives the
        ' sizable frame, unchecked the borderless window.
        If TitleBarToolStripMenuItem.Checked = True Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
        If TitleBarToolStripMenuItem.Checked = False Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If

    End Sub

    Private Sub JikiTYPE1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiTYPE1ToolStripMenuItem.Click
        ' m_Jiki_No changes only while this item is checked, but the other two items are cleared
        ' in either case, so the three behave as a group where at most one is checked.
        If JikiTYPE1ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 1
        End If

        JikiTYPE2ToolStripMenuItem.Checked = False
        JikiTYPE3ToolStripMenuItem.Checked = False
    End Sub


    ''' <summary>
    ''' Same pattern as type 1, for m_Jiki_No = 2.
    ''' </summary>
    Private Sub JikiTYPE2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiTYPE2ToolStripMenuItem.Click
        If JikiTYPE2ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 2
        End If

        JikiTYPE1ToolStripMenuItem.Checked = False
        JikiTYPE3ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Same pattern for m_Jiki_No = 3; Visual Basic ignores the case difference between the handler
    ''' name and the item name.
    ''' </summary>
    Private Sub JIkiTYPE3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiTYPE3ToolStripMenuItem.Click
        If JikiTYPE3ToolStripMenuItem.Checked = True Then
            m_Jiki_No = 3
        End If

        JikiTYPE1ToolStripMenuItem.Checked = False
        JikiTYPE2ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Picks m_Back_No from 1 to 7, the same range the L key cycles through, and clears the six
    ''' other items so at most one stays checked.
    ''' </summary>
    Private Sub BackShotNo1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo1ToolStripMenuItem.Click
        If BackShotNo1ToolStripMenuItem.Checked = True Then
            m_Back_No = 1

        End If

        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    Private Sub BackShotNo2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo2ToolStripMenuItem.Click
        If BackShotNo2ToolStripMenuItem.Checked = True Then
            m_Back_No = 2

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    Private Sub BackShotNo3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo3ToolStripMenuItem.Click
        If BackShotNo3ToolStripMenuItem.Checked = True Then
            m_Back_No = 3

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    Private Sub BackShotNo4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo4ToolStripMenuItem.Click
        If BackShotNo4ToolStripMenuItem.Checked = True Then
            m_Back_No = 4

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    Private Sub BackShotNo5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo5ToolStripMenuItem.Click
        If BackShotNo5ToolStripMenuItem.Checked = True Then
            m_Back_No = 5

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    Private Sub BackShotNo6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo6ToolStripMenuItem.Click
        If BackShotNo6ToolStripMenuItem.Checked = True Then
            m_Back_No = 6

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo7ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' 7 is the top of the range; one L press from here wraps m_Back_No to 1.
    ''' </summary>
    Private Sub BackShotNo7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackShotNo7ToolStripMenuItem.Click
        If BackShotNo7ToolStripMenuItem.Checked = True Then
            m_Back_No = 7

        End If

        BackShotNo1ToolStripMenuItem.Checked = False
        BackShotNo2ToolStripMenuItem.Checked = False
        BackShotNo3ToolStripMenuItem.Checked = False
        BackShotNo4ToolStripMenuItem.Checked = False
        BackShotNo5ToolStripMenuItem.Checked = False
        BackShotNo6ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Timer1.Interval is in milliseconds, so these items set the tick period from 5 to 50 ms. Each
    ''' handler writes the interval only if its item ends up checked and always clears the nine
    ''' other items.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5ToolStripMenuItem.Click
        If Timer5ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 5
        End If
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10ToolStripMenuItem.Click
        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer15ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer15ToolStripMenuItem.Click
        If Timer15ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 15
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' 20 ms gives about 50 ticks a second.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 20
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer25ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 25
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer30ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 30
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer35ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 35
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer40ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 40
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    Private Sub Timer45ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 45
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False

    End Sub
    ''' <summary>
    ''' 50 ms is the slowest choice offered, about 20 ticks a second.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 50
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Sets m_Jiki_Suu to one of 0, 1, 2, 3, 4, 5, 10, 100 or 1000 and clears the eight other
    ''' items; the value changes only if the clicked item ends up checked.
    ''' </summary>
    Private Sub JikiSuu0ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu0ToolStripMenuItem.Click
        If JikiSuu0ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 0
        End If
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        If JikiSuu1ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 2
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 3
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 4
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 5
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    Private Sub JikiSuu100ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub
    ''' <summary>
    ''' The largest choice offered; the handler name differs only in case from the item name, which
    ''' Visual Basic ignores.
    ''' </summary>
    Private Sub JIkiSuu1000ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        If JikiSuu1000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1000
        End If
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' m_Mouse_Play_On gates both Form1_MouseMove and Form1_Click; the on and off items clear each
    ''' other to stay exclusive.
    ''' </summary>
    Private Sub MousePlayOnToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MousePlayOnToolStripMenuItem.Click
        If MousePlayOnToolStripMenuItem.Checked = True Then
            m_Mouse_Play_On = 1
        End If
        MousePlayOffToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Turning mouse play off leaves the last mouse-set position and shot flag as they were.
    ''' </summary>
    Private Sub MousePlayOffToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MousePlayOffToolStripMenuItem.Click
        If MousePlayOffToolStripMenuItem.Checked = True Then
            m_Mouse_Play_On = 0
        End If

        MousePlayOnToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiTenmetuToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JikiTenmetuToolStripMenuItem.Click

        ' The check mark maps straight to Tenmetu: checked gives 1, unchecked gives 0. F9, F10 and
        ' a double-click change Tenmetu without updating this mark, so it reflects only the last
        ' change made through the menu.
        If JikiTenmetuToolStripMenuItem.Checked = True Then
            Tenmetu = 1
        End If
        If JikiTenmetuToolStripMenuItem.Checked = False Then
            Tenmetu = 0
        End If


    End Sub

    ''' <summary>
    ''' Same mapping for m_Gage_On, which F1 and F2 also write.
    ''' </summary>
    Private Sub GageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GageToolStripMenuItem.Click

        If GageToolStripMenuItem.Checked = True Then
            m_Gage_On = 1
        End If
        If GageToolStripMenuItem.Checked = False Then
            m_Gage_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Same mapping for m_Score_On, shared with F5 and F6.
    ''' </summary>
    Private Sub ScoreToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ScoreToolStripMenuItem.Click

        If ScoreToolStripMenuItem.Checked = True Then
            m_Score_On = 1
        End If
        If ScoreToolStripMenuItem.Checked = False Then
            m_Score_On = 0
        End If

    End Sub

    ''' <summary>
    ''' Same mapping for m_Jiki_Suu_Gage_On, shared with F3 and F4; here a checked item writes 1.
    ''' </summary>
    Private Sub JikiSuuGageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JikiSuuGageToolStripMenuItem.Click

        If JikiSuuGageToolStripMenuItem.Checked = True Then
            m_Jiki_Suu_Gage_On = 1
        End If
        If JikiSuuGageToolStripMenuItem.Checked = False Then
            m_Jiki_Suu_Gage_On = 0
        End If

    End Sub

End Class
