' Runs a tick-driven timeline on a form, using the shared counters m_GameTime and m_Back_No. At
' set values of m_GameTime it calls PutTeki1_1p with fixed arguments and draws title, stage,
' banner and character-select graphics onto a bitmap the caller passes in. Negative ticks with
' m_Back_No 0 cover the opening and selection sequence. Positive ticks with m_Back_No 1 through 7
' cover the in-stage schedule and the banner texts. Banner methods pass a tick offset into one of
' two shared drawing routines, and nothing here advances m_GameTime.
Option Strict On
Option Explicit On
Imports System.Media
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Each PutTeki1_1p call fires only on the tick whose value matches exactly, so a skipped tick
    ''' value loses that call and a repeated one repeats it. Entries are not in time order: slot 9
    ''' at 1060 comes before slot 10 at 1010. That order matters only for calls sharing a tick, such
    ''' as slots 3 and 6 at 810, which run in listed order.
    ''' </summary>
    Private Sub PutGameNo03()
        ' The whole schedule applies only while m_Back_No is 1 through 7; with any other value the
        ' method does nothing.
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (m_GameTime = 601) Then PutTeki1_1p(0, 1380, 345, 8, 8)
            If (m_GameTime = 651) Then PutTeki1_1p(1, 1380, 145, 8, 8)
            If (m_GameTime = 661) Then PutTeki1_1p(2, 1380, 545, 8, 8)
            ' Slots 3–5 and 6–8 pair up at ticks 810, 860 and 910 with the same x but y values of
            ' 750 and -30, so each pair is placed at the same moment.
            If (m_GameTime = 810) Then PutTeki1_1p(3, 1080, 750, 8, 8)
            If (m_GameTime = 860) Then PutTeki1_1p(4, 1080, 750, 8, 8)
            If (m_GameTime = 910) Then PutTeki1_1p(5, 1080, 750, 8, 8)
            If (m_GameTime = 810) Then PutTeki1_1p(6, 1080, -30, 8, 8)
            If (m_GameTime = 860) Then PutTeki1_1p(7, 1080, -30, 8, 8)
            If (m_GameTime = 910) Then PutTeki1_1p(8, 1080, -30, 8, 8)
            If (m_GameTime = 1060) Then PutTeki1_1p(9, 1380, 345, 8, 8)
            If (m_GameTime = 1010) Then PutTeki1_1p(10, 1380, 195, 8, 8)
            If (m_GameTime = 1020) Then PutTeki1_1p(11, 1380, 495, 8, 8)
            If (m_GameTime = 1120) Then PutTeki1_1p(12, 1380, 345, 8, 8)
            If (m_GameTime = 1170) Then PutTeki1_1p(13, 1380, 145, 8, 8)
            If (m_GameTime = 1180) Then PutTeki1_1p(14, 1380, 545, 8, 8)
            If (m_GameTime = 1180) Then PutTeki1_1p(15, 1380, 345, 8, 8)
            If (m_GameTime = 1230) Then PutTeki1_1p(16, 1380, 105, 8, 8)
            If (m_GameTime = 1240) Then PutTeki1_1p(17, 1380, 585, 8, 8)
            If (m_GameTime = 1340) Then PutTeki1_1p(18, 1380, 345, 8, 8)
            If (m_GameTime = 1550) Then PutTeki1_1p(19, 1520, 345, 8, 8)
            If (m_GameTime = 1555) Then PutTeki1_1p(20, 1520, 122, 8, 8)
            If (m_GameTime = 1555) Then PutTeki1_1p(21, 1520, 568, 8, 8)
            If (m_GameTime = 1910) Then PutTeki1_1p(22, 980, 860, 8, 8)
            If (m_GameTime = 1960) Then PutTeki1_1p(23, 980, 860, 8, 8)
            If (m_GameTime = 2010) Then PutTeki1_1p(24, 980, 860, 8, 8)
            If (m_GameTime = 1910) Then PutTeki1_1p(25, 980, -140, 8, 8)
            If (m_GameTime = 1960) Then PutTeki1_1p(26, 980, -140, 8, 8)
            If (m_GameTime = 2010) Then PutTeki1_1p(27, 980, -140, 8, 8)
            If (m_GameTime = 2105) Then PutTeki1_1p(28, 2020, 345, 8, 8)
            If (m_GameTime = 2110) Then PutTeki1_1p(29, 1830, 85, 8, 8)
            If (m_GameTime = 2110) Then PutTeki1_1p(30, 1830, 605, 8, 8)
            If (m_GameTime = 2450) Then PutTeki1_1p(31, 2020, 345, 8, 8)
            If (m_GameTime = 2770) Then PutTeki1_1p(32, 2020, 265, 8, 8)
            If (m_GameTime = 3090) Then PutTeki1_1p(33, 2020, 425, 8, 8)
            If (m_GameTime = 3520) Then PutTeki1_1p(34, 2020, 345, 8, 8)
            If (m_GameTime = 3920) Then PutTeki1_1p(35, 2020, 265, 8, 8)
            If (m_GameTime = 4320) Then PutTeki1_1p(36, 2020, 425, 8, 8)
            If (m_GameTime = 4720) Then PutTeki1_1p(37, 2020, 265, 8, 8)
            If (m_GameTime = 5120) Then PutTeki1_1p(38, 2020, 345, 8, 8)
            If (m_GameTime = 5600) Then PutTeki1_1p(39, 1764, 161, 8, 8)
            If (m_GameTime = 5600) Then PutTeki1_1p(40, 1764, 529, 8, 8)
            If (m_GameTime = 5605) Then PutTeki1_1p(41, 2020, 76, 8, 8)
            If (m_GameTime = 5605) Then PutTeki1_1p(42, 2020, 614, 8, 8)
            If (m_GameTime = 5610) Then PutTeki1_1p(43, 2120, 345, 8, 8)
            If (m_GameTime = 6040) Then PutTeki1_1p(44, 2120, 105, 8, 8)
            If (m_GameTime = 5940) Then PutTeki1_1p(45, 2120, 585, 8, 8)
            ' The last entry uses slot 56 with 3 and 2 as its final arguments instead of 8 and 8.
            ' It fires at 6100, after the 5801–6000 window of DisplayGameWarning1_1_1.
            If (m_GameTime = 6100) Then PutTeki1_1p(56, 2080, 345, 3, 2)
        End If
    End Sub
    ''' <summary>
    ''' Same table as PutGameNo03 with every tick shifted by Suu0, so Suu0 = 0 reproduces it
    ''' exactly. For example, Suu0 = 200 moves slot 0 from 601 to 801 and slot 56 from 6100 to 6300,
    ''' and a negative Suu0 moves every call earlier.
    ''' </summary>
    Private Sub PutEnemyRoll01(ByVal Suu0 As Integer)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (m_GameTime = 601 + Suu0) Then PutTeki1_1p(0, 1380, 345, 8, 8)
            If (m_GameTime = 651 + Suu0) Then PutTeki1_1p(1, 1380, 145, 8, 8)
            If (m_GameTime = 661 + Suu0) Then PutTeki1_1p(2, 1380, 545, 8, 8)
            If (m_GameTime = 810 + Suu0) Then PutTeki1_1p(3, 1080, 750, 8, 8)
            If (m_GameTime = 860 + Suu0) Then PutTeki1_1p(4, 1080, 750, 8, 8)
            If (m_GameTime = 910 + Suu0) Then PutTeki1_1p(5, 1080, 750, 8, 8)
            If (m_GameTime = 810 + Suu0) Then PutTeki1_1p(6, 1080, -30, 8, 8)
            If (m_GameTime = 860 + Suu0) Then PutTeki1_1p(7, 1080, -30, 8, 8)
            If (m_GameTime = 910 + Suu0) Then PutTeki1_1p(8, 1080, -30, 8, 8)
            If (m_GameTime = 1060 + Suu0) Then PutTeki1_1p(9, 1380, 345, 8, 8)
            If (m_GameTime = 1010 + Suu0) Then PutTeki1_1p(10, 1380, 195, 8, 8)
            If (m_GameTime = 1020 + Suu0) Then PutTeki1_1p(11, 1380, 495, 8, 8)
            If (m_GameTime = 1120 + Suu0) Then PutTeki1_1p(12, 1380, 345, 8, 8)
            If (m_GameTime = 1170 + Suu0) Then PutTeki1_1p(13, 1380, 145, 8, 8)
            If (m_GameTime = 1180 + Suu0) Then PutTeki1_1p(14, 1380, 545, 8, 8)
            If (m_GameTime = 1180 + Suu0) Then PutTeki1_1p(15, 1380, 345, 8, 8)
            If (m_GameTime = 1230 + Suu0) Then PutTeki1_1p(16, 1380, 105, 8, 8)
            If (m_GameTime = 1240 + Suu0) Then PutTeki1_1p(17, 1380, 585, 8, 8)
            If (m_GameTime = 1340 + Suu0) Then PutTeki1_1p(18, 1380, 345, 8, 8)
            If (m_GameTime = 1550 + Suu0) Then PutTeki1_1p(19, 1520, 345, 8, 8)
            If (m_GameTime = 1555 + Suu0) Then PutTeki1_1p(20, 1520, 122, 8, 8)
            If (m_GameTime = 1555 + Suu0) Then PutTeki1_1p(21, 1520, 568, 8, 8)
            If (m_GameTime = 1910 + Suu0) Then PutTeki1_1p(22, 980, 860, 8, 8)
            If (m_GameTime = 1960 + Suu0) Then PutTeki1_1p(23, 980, 860, 8, 8)
            If (m_GameTime = 2010 + Suu0) Then PutTeki1_1p(24, 980, 860, 8, 8)
            If (m_GameTime = 1910 + Suu0) Then PutTeki1_1p(25, 980, -140, 8, 8)
            If (m_GameTime = 1960 + Suu0) Then PutTeki1_1p(26, 980, -140, 8, 8)
            If (m_GameTime = 2010 + Suu0) Then PutTeki1_1p(27, 980, -140, 8, 8)
            If (m_GameTime = 2105 + Suu0) Then PutTeki1_1p(28, 2020, 345, 8, 8)
            If (m_GameTime = 2110 + Suu0) Then PutTeki1_1p(29, 1830, 85, 8, 8)
            If (m_GameTime = 2110 + Suu0) Then PutTeki1_1p(30, 1830, 605, 8, 8)
            If (m_GameTime = 2450 + Suu0) Then PutTeki1_1p(31, 2020, 345, 8, 8)
            If (m_GameTime = 2770 + Suu0) Then PutTeki1_1p(32, 2020, 265, 8, 8)
            If (m_GameTime = 3090 + Suu0) Then PutTeki1_1p(33, 2020, 425, 8, 8)
            If (m_GameTime = 3520 + Suu0) Then PutTeki1_1p(34, 2020, 345, 8, 8)
            If (m_GameTime = 3920 + Suu0) Then PutTeki1_1p(35, 2020, 265, 8, 8)
            If (m_GameTime = 4320 + Suu0) Then PutTeki1_1p(36, 2020, 425, 8, 8)
            If (m_GameTime = 4720 + Suu0) Then PutTeki1_1p(37, 2020, 265, 8, 8)
            If (m_GameTime = 5120 + Suu0) Then PutTeki1_1p(38, 2020, 345, 8, 8)
            If (m_GameTime = 5600 + Suu0) Then PutTeki1_1p(39, 1764, 161, 8, 8)
            If (m_GameTime = 5600 + Suu0) Then PutTeki1_1p(40, 1764, 529, 8, 8)
            If (m_GameTime = 5605 + Suu0) Then PutTeki1_1p(41, 2020, 76, 8, 8)
            If (m_GameTime = 5605 + Suu0) Then PutTeki1_1p(42, 2020, 614, 8, 8)
            If (m_GameTime = 5610 + Suu0) Then PutTeki1_1p(43, 2120, 345, 8, 8)
            If (m_GameTime = 6040 + Suu0) Then PutTeki1_1p(44, 2120, 105, 8, 8)
            If (m_GameTime = 5940 + Suu0) Then PutTeki1_1p(45, 2120, 585, 8, 8)
            If (m_GameTime = 6100 + Suu0) Then PutTeki1_1p(56, 2080, 345, 3, 2)
        End If
    End Sub

    ''' <summary>
    ''' Animates one image over a 200-tick window starting at 1 + Suu200. It grows from the point
    ''' (640,360) for 36 ticks, holds at 400x200 around that point for 127 ticks, then shrinks back
    ''' to it over 37 ticks. Outside the window it draws nothing.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)
        If (m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            ' A zero-degree RotateAt leaves the drawing unrotated, so this routine only scales;
            ' Draw_2DTextCg1_1_1 has the same geometry plus rotation.
            matrix.RotateAt(0, New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            ' With k = m_GameTime - (1 + Suu200) running 0 to 35, x and y move off the centre by
            ' half the width and height. At k = 35 the rect is (446, 264, 388, 192), because CInt
            ' rounds 445.75 up and rounds 388.5 and 192.5 to even. The hold then jumps to (440,
            ' 260, 400, 200).
            g.DrawImage(ImageCg, CInt(640 - 5.55 * (m_GameTime - (1 + Suu200))), CInt(360 - 2.75 * (m_GameTime - (1 + Suu200))), CInt(11.1 * (m_GameTime - (1 + Suu200))), CInt(5.5 * (m_GameTime - (1 + Suu200))))
            g.Dispose()
            matrix.Dispose()
        End If
        If (m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' 440 + 400/2 = 640 and 260 + 200/2 = 360, so the held image is centred on the same
            ' point the grow and shrink phases use.
            g.DrawImage(ImageCg, 440, 260, 400, 200)
            g.Dispose()
        End If
        If (m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            matrix.RotateAt(0, New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            ' k runs 0 to 36 here. k = 0 gives the full 400x200 rect, and k = 36 gives (640, 359,
            ' 0, 2) after rounding, so the image collapses to a sliver at the centre on the last
            ' tick.
            g.DrawImage(ImageCg, CInt(440 + 5.55 * (m_GameTime - (164 + Suu200))), CInt(260 + 2.75 * (m_GameTime - (164 + Suu200))), CInt(400 - 11.1 * (m_GameTime - (164 + Suu200))), CInt(200 - 5.5 * (m_GameTime - (164 + Suu200))))
            g.Dispose()
            matrix.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Same three phases as Draw_2DTextCg1_1_0, but the image also spins about (640,360). That
    ''' point is the centre of the held rect, so the image turns in place.
    ''' </summary>
    Private Sub Draw_2DTextCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)

        If (m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            ' At 10 degrees per tick, k = 35 gives 350 degrees on the last grow tick, leaving a
            ' 10-degree step into the unrotated hold.
            matrix.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            g.DrawImage(ImageCg, CInt(640 - 5.55 * (m_GameTime - (1 + Suu200))), CInt(360 - 2.75 * (m_GameTime - (1 + Suu200))), CInt(11.1 * (m_GameTime - (1 + Suu200))), CInt(5.5 * (m_GameTime - (1 + Suu200))))
            ' Each phase builds its own Graphics, so the transform set here never carries over to
            ' another draw; the matrix is disposed after the Graphics that used it.
            g.Dispose()
            matrix.Dispose()
        End If
        ' The hold phase draws with no transform, so the image sits upright between the two
        ' spinning phases.
        If (m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(ImageCg, 440, 260, 400, 200)
            g.Dispose()
        End If
        If (m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            ' The angle runs from 0 to -360 over k = 0..36, a full turn in the opposite direction
            ' while the rect shrinks to the centre.
            matrix.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            g.DrawImage(ImageCg, CInt(440 + 5.55 * (m_GameTime - (164 + Suu200))), CInt(260 + 2.75 * (m_GameTime - (164 + Suu200))), CInt(400 - 11.1 * (m_GameTime - (164 + Suu200))), CInt(200 - 5.5 * (m_GameTime - (164 + Suu200))))
            g.Dispose()
            matrix.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Public, unlike the other banner methods here. Offset 8000 puts its window at ticks 8001 to
    ''' 8200.
    ''' </summary>
    Public Sub DisplayThankYou1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_ThankYou00.Image, 8000)
        End If
    End Sub
    ''' <summary>
    ''' Ticks 7791 to 7990, which end before the thank-you window starts at 8001.
    ''' </summary>
    Private Sub DisplayGameClear1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameClear00.Image, 7790)
        End If
    End Sub
    ''' <summary>
    ''' Ticks 5801 to 6000, which end 100 ticks before slot 56 is placed at 6100 in PutGameNo03.
    ''' </summary>
    Private Sub DisplayGameWarning1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameWarning00.Image, 5800)
        End If
    End Sub
    ''' <summary>
    ''' Ticks 301 to 500, which end before the first PutGameNo03 call at 601.
    ''' </summary>
    Private Sub DisplayGameStart1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameStart00.Image, 300)
        End If
    End Sub

    ''' <summary>
    ''' Uses the non-rotating routine. Its window, ticks 511 to 710, overlaps the calls at 601, 651
    ''' and 661.
    ''' </summary>
    Private Sub DisplayStageNo1_1_1(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Draw_2DTextCg1_1_0(CanvasWork, PicTx1_StageNo03.Image, 510)
        End If

    End Sub

    ''' <summary>
    ''' Character-select sequence for m_Back_No 0 across ticks -1201 to -800. One tick resets the
    ''' state, then the sequence runs a fly-in, a hold and a fly-out, with the chosen picture zoomed
    ''' in and out over the scene. Only m_Jiki_No 1, 2 or 3 draws a picture; any other value leaves
    ''' just the background and character.
    ''' </summary>
    Private Sub DisplayJikiSelect1_1_1(ByVal CanvasWork As Bitmap)

        If (m_Back_No = 0) Then
            If (m_GameTime = -1200) Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Black fill on the first drawing tick; the -1200..-800 block below then draws its
                ' scene over it.
                g.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
                g.Dispose()
            End If
            If (m_GameTime >= -1200 And m_GameTime <= -800) Then
                ' Drawing happens before the position updates further down, so each tick shows the
                ' position set on the previous tick. At -1199 the character is drawn at Px -200
                ' and only then moved to -190.
                DisplayJS_Back0_0_0(CanvasWork)
                DisplayJiki1_1_1_Shot1_1_1(CanvasWork)
                DisplayJiki1_1_1(CanvasWork)
                ' The background moves after it is drawn, so its new state shows from the next
                ' tick.
                MoveJS_Back0_0_0()
            End If

            ' Runs one tick before any drawing, so the state read by the draw calls at -1200 is
            ' already reset, and placement below starts from Px -200.
            If (m_GameTime = -1201) Then
                ch_Jiki1_1_Px = -200
                ch_Jiki1_1_Py = 200
                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0
                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0
                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Active = 1
                ' Called here, one tick ahead of the first DisplayJS_Back0_0_0 and
                ' MoveJS_Back0_0_0 calls at -1200.
                InitJS_Back0_0_0()
            End If
            If (m_GameTime >= -1199 And m_GameTime <= -1170) Then
                ' 30 ticks of +10 take Px from -200 to 100, which the next range then holds.
                ch_Jiki1_1_Px += 10
                ch_Jiki1_1_Py = 200
            End If
            If (m_GameTime >= -1169 And m_GameTime <= -860) Then
                ch_Jiki1_1_Px = 100
                ch_Jiki1_1_Py = 200
            End If
            If (m_GameTime >= -859 And m_GameTime <= -800) Then
                ' 60 ticks of +24 take Px from 100 to 1540 by -800.
                ch_Jiki1_1_Px += 24
                ch_Jiki1_1_Py = 200
            End If


            If (m_GameTime = -1200) Then
                If (m_Jiki_No = 1) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' Width and height are zero here, so the picture takes up no area on this
                    ' tick; the zoom starts on the next tick.
                    g.DrawImage(PicJikiSelect01.Image, 0, 0, 0, 0)
                    g.Dispose()
                End If
                If (m_Jiki_No = 2) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect02.Image, 0, 0, 0, 0)
                    g.Dispose()
                End If
                If (m_Jiki_No = 3) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect03.Image, 0, 0, 0, 0)
                    g.Dispose()
                End If
            End If

            If (m_GameTime >= -1199 And m_GameTime <= -1180) Then
                If (m_Jiki_No = 1) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' The width step 64 and height step 36 keep the 1280:720 ratio. At -1180
                    ' (step 19) the image is 1216x684 at (32,18). Full size is only reached by the
                    ' hold below.
                    g.DrawImage(PicJikiSelect01.Image, 640 - 32 * (m_GameTime + 1199), 360 - 18 * (m_GameTime + 1199), 64 * (m_GameTime + 1199), 36 * (m_GameTime + 1199))
                    g.Dispose()
                End If
                If (m_Jiki_No = 2) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect02.Image, 640 - 32 * (m_GameTime + 1199), 360 - 18 * (m_GameTime + 1199), 64 * (m_GameTime + 1199), 36 * (m_GameTime + 1199))
                    g.Dispose()
                End If
                If (m_Jiki_No = 3) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect03.Image, 640 - 32 * (m_GameTime + 1199), 360 - 18 * (m_GameTime + 1199), 64 * (m_GameTime + 1199), 36 * (m_GameTime + 1199))
                    g.Dispose()
                End If
            End If
            ' These draws come after the background and character calls above, so the picture lies
            ' on top of them.
            If (m_GameTime >= -1179 And m_GameTime <= -820) Then
                If (m_Jiki_No = 1) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect01.Image, 0, 0, B1280, B720)
                    g.Dispose()
                End If
                If (m_Jiki_No = 2) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect02.Image, 0, 0, B1280, B720)
                    g.Dispose()
                End If
                If (m_Jiki_No = 3) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect03.Image, 0, 0, B1280, B720)
                    g.Dispose()
                End If
            End If

            If (m_GameTime >= -819 And m_GameTime <= -800) Then
                If (m_Jiki_No = 1) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    ' Reverses the zoom. With k = m_GameTime + 819 running 0 to 19, the corner
                    ' moves in by 32 and 18 per tick and the size shrinks by 64 and 36, so at -800
                    ' the rect is (608, 342, B1280 - 1216, B720 - 684).
                    g.DrawImage(PicJikiSelect01.Image, 32 * (m_GameTime + 819), 18 * (m_GameTime + 819), B1280 - 64 * (m_GameTime + 819), B720 - 36 * (m_GameTime + 819))
                    g.Dispose()
                End If
                If (m_Jiki_No = 2) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect02.Image, 32 * (m_GameTime + 819), 18 * (m_GameTime + 819), B1280 - 64 * (m_GameTime + 819), B720 - 36 * (m_GameTime + 819))
                    g.Dispose()
                End If
                If (m_Jiki_No = 3) Then
                    Dim g As Graphics = Graphics.FromImage(CanvasWork)
                    g.DrawImage(PicJikiSelect03.Image, 32 * (m_GameTime + 819), 18 * (m_GameTime + 819), B1280 - 64 * (m_GameTime + 819), B720 - 36 * (m_GameTime + 819))
                    g.Dispose()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Opening sequence for ticks -1600 to -1200, drawn in layers. A black fill comes first, then
    ''' Img00_00 and Img00_01 as backdrops at B1280 by B720. Img03 and Img02 are panels that spin
    ''' in, slide left and then move apart vertically. Later blocks draw over earlier ones, so Img02
    ''' lies on top of Img03, and both lie on top of the backdrops.
    ''' </summary>
    Private Sub DrawOp_Cg1_1_1(ByVal CanvasWork As Bitmap, ByVal Img00_00 As Image, ByVal Img00_01 As Image, ByVal Img02 As Image, ByVal Img03 As Image)
        '黒背景(-1600～-1201)
        If (m_GameTime >= -1600 And m_GameTime <= -1201) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
            g.Dispose()
        End If

        If (m_GameTime >= -1600 And m_GameTime <= -1564) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            ' 10 degrees per tick for k = 0..36 ends at 360, a full turn, so the backdrop lands
            ' upright for the hold.
            matrix.RotateAt(10 * (m_GameTime + 1600), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            ' Growth is 35.4 by 20 per tick. At k = 36 the rect is (3, 0, 1274, 720), before the
            ' hold draws at (0, 0, B1280, B720).
            g.DrawImage(Img00_00, CInt(640 - 17.7 * (m_GameTime + 1600)), CInt(360 - 10 * (m_GameTime + 1600)), CInt(35.4 * (m_GameTime + 1600)), 20 * (m_GameTime + 1600))
            g.Dispose()
            matrix.Dispose()
        End If

        If (m_GameTime >= -1563 And m_GameTime <= -1364) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img00_00, 0, 0, B1280, B720)
            g.Dispose()
        End If

        ' Img00_01 spins in while Img00_00 is still held (up to -1364); because this block follows
        ' that one, it draws on top.
        If (m_GameTime >= -1400 And m_GameTime <= -1364) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            matrix.RotateAt(10 * (m_GameTime + 1400), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            g.DrawImage(Img00_01, CInt(640 - 17.7 * (m_GameTime + 1400)), CInt(360 - 10 * (m_GameTime + 1400)), CInt(35.4 * (m_GameTime + 1400)), 20 * (m_GameTime + 1400))
            g.Dispose()
            matrix.Dispose()
        End If
        ' This hold runs to -1200, one tick past the black fill and the panel holds, which end at
        ' -1201.
        If (m_GameTime >= -1363 And m_GameTime <= -1200) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img00_01, 0, 0, B1280, B720)
            g.Dispose()
        End If

        If (m_GameTime >= -1500 And m_GameTime <= -1464) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            matrix.RotateAt(10 * (m_GameTime + 1500), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            ' At k = 36 the rect is (310, 223, 660, 274), and the hold then snaps to (310, 220,
            ' 660, 280).
            g.DrawImage(Img03, CInt(640 - 9.16 * (m_GameTime + 1500)), CInt(360 - 3.8 * (m_GameTime + 1500)), CInt(18.32 * (m_GameTime + 1500)), CInt(7.6 * (m_GameTime + 1500)))
            g.Dispose()
            matrix.Dispose()
        End If

        If (m_GameTime >= -1463 And m_GameTime <= -1421) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img03, 310, 220, 660, 280)
            g.Dispose()
        End If

        If (m_GameTime >= -1420 And m_GameTime <= -1410) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' k = 0..10 at 31 pixels per tick moves x from 310 to 0.
            g.DrawImage(Img03, 310 - 31 * (m_GameTime + 1420), 220, 660, 280)
            g.Dispose()
        End If

        ' Starts on -1410, the last slide tick, which also draws at x 0, so both blocks draw the
        ' same rect on that tick.
        If (m_GameTime >= -1410 And m_GameTime <= -1321) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img03, 0, 220, 660, 280)
            g.Dispose()
        End If

        ' Starts at -1322, overlapping the hold's last two ticks, so at -1321 the panel is drawn
        ' at both y 220 and y 230. k = 0..21 at 10 per tick ends at y 430, which puts the bottom
        ' edge at 710 with height 280.
        If (m_GameTime >= -1322 And m_GameTime <= -1301) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img03, 0, 220 + 10 * (m_GameTime + 1322), 660, 280)
            g.Dispose()
        End If
        If (m_GameTime >= -1300 And m_GameTime <= -1201) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img03, 0, 430, 660, 280)
            g.Dispose()
        End If

        If (m_GameTime >= -1500 And m_GameTime <= -1464) Then
            Dim matrix As New System.Drawing.Drawing2D.Matrix()
            ' 20 degrees per tick, twice Img03's rate, reaches 720 degrees, two full turns, at k =
            ' 36.
            matrix.RotateAt(20 * (m_GameTime + 1500), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = matrix
            ' At k = 36 the rect rounds to (310, 210, 660, 300), exactly the hold rect that
            ' follows.
            g.DrawImage(Img02, CInt(640 - 9.16 * (m_GameTime + 1500)), CInt(360 - 4.16 * (m_GameTime + 1500)), CInt(18.32 * (m_GameTime + 1500)), CInt(8.32 * (m_GameTime + 1500)))
            g.Dispose()
            matrix.Dispose()
        End If

        If (m_GameTime >= -1463 And m_GameTime <= -1431) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img02, 310, 210, 660, 300)
            g.Dispose()
        End If

        ' Starts 10 ticks before Img03's slide, so the two panels move left one after the other,
        ' each at 31 pixels per tick, to x 0.
        If (m_GameTime >= -1430 And m_GameTime <= -1420) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img02, 310 - 31 * (m_GameTime + 1430), 210, 660, 300)
            g.Dispose()
        End If

        If (m_GameTime >= -1420 And m_GameTime <= -1321) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img02, 0, 210, 660, 300)
            g.Dispose()
        End If

        If (m_GameTime >= -1322 And m_GameTime <= -1301) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            ' Moves up 10 per tick, from y 210 to 0 at k = 21, while Img03 moves down. This leaves
            ' Img02 at y 0–300 and Img03 at y 430–710.
            g.DrawImage(Img02, 0, 210 - 10 * (m_GameTime + 1322), 660, 300)
            g.Dispose()
        End If
        If (m_GameTime >= -1300 And m_GameTime <= -1201) Then
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img02, 0, 0, 660, 300)
            g.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Passes the four title pictures into DrawOp_Cg1_1_1 only while m_Back_No is 0, the same
    ''' condition DisplayJikiSelect1_1_1 uses for its negative-tick sequence.
    ''' </summary>
    Private Sub DisplayOp_Cg1_1_1(ByVal CanvasWork As Bitmap)
        If (m_Back_No = 0) Then
            DrawOp_Cg1_1_1(CanvasWork, PicTitleCg00.Image, PicTitleCg01.Image, PicTitleCg02.Image, PicTitleCg03.Image)
        End If
    End Sub

End Class
