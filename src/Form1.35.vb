' Draws the in-game HUD and the game-over overlay onto a caller-supplied Bitmap, using counters
' kept in Form1 fields. Draw_Gage1_1_1 paints a life dial, life and time bars and bottom status
' bars, with colours chosen by m_Jiki_No (1, 2 or 3). DisplayGameOver1_1_1 advances
' ch_GameOver_Scnt by one per call while the game-over state holds: it shakes a text banner, hands
' timing of a grow-hold-shrink image to DisplayGameOverCG_Ptn1_1_1, and finally restores the
' active state and lives. Each method opens and disposes its own Graphics, so on a shared canvas
' later calls paint over earlier ones.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '☆☆ 全体用
    '   ===================================
    'MainFlow設定値
    '   ===================================


    '☆☆ Back4用
    '   ===================================


    '☆☆ Jiki1用
    '   ===================================

    '☆☆ Teki1用
    '   ===================================


    '☆☆ GameOver用
    '   ===================================

    '■■ GameOver 乱数設定

    Private Sub Draw_Gage1_1_1(ByVal CanvasWork As Bitmap)
        '   ==================================================================================================

        If (m_GameTime >= 101 + 100) Then
            ' The whole HUD appears only once m_GameTime reaches 201 (101 + 100) and m_Gage_On is
            ' 1; otherwise the canvas is left untouched.
            If (m_Gage_On = 1) Then
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                Dim Poi1 As Font
                Dim Poi2 As SolidBrush
                Dim Poi3 As Point
                Dim Poi4 As Pen
                Dim Poi5 As Pen

                Dim Offset_2 As Integer

                '生命体ゲージ表示
                If (m_Jiki_No = 1) Then
                    ' The three m_Jiki_No blocks share one layout and differ only in colours. Any
                    ' other value skips the dial and top bars, but the bottom status bars below
                    ' are still drawn.
                    Offset_2 = 20
                    Dim DrawPen As Pen
                    Dim DrawPen2 As Pen

                    DrawPen = New Pen(Color.Yellow, 2)
                    g.DrawEllipse(DrawPen, 15, 25 + Offset_2, 110, 110)
                    g.DrawEllipse(DrawPen, 20, 30 + Offset_2, 100, 100)
                    DrawPen2 = New Pen(Color.Yellow, 10)
                    g.DrawEllipse(DrawPen2, 30, 40 + Offset_2, 80, 80)
                    ' The needle is centred at (70, 100), the common centre of the three rings.
                    ' 4.712... is 3π/2, which points straight up because screen y grows downward,
                    ' and each count turns it 18 degrees clockwise. Example: count 5 gives 270 +
                    ' 90 = 360 degrees, so cos = 1, sin = 0, and the tip is at (120, 100),
                    ' pointing right.
                    g.DrawLine(DrawPen, 70, 80 + Offset_2, CInt(70 + 50 * Cos(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))), CInt(80 + Offset_2 + 50 * Sin(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))))
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Yellow)
                    Poi3 = New Point(130, 50 + Offset_2)
                    g.DrawString("JIKI LIFE", Poi1, Poi2, Poi3)
                    Poi4 = New Pen(Color.DarkOrange, 16)
                    g.DrawLine(Poi4, 130, 80 + Offset_2, 250, 80 + Offset_2)
                    Poi5 = New Pen(Color.Yellow, 16)
                    ' The life fill shrinks 1.5 px per count from the right end. Count 20 ends it
                    ' at 220, and count 80 reaches 130, leaving it empty.
                    g.DrawLine(Poi5, 130, 80 + Offset_2, CInt(250 - 1.5 * ch_Jiki1_1_BonBon_Cnt), 80 + Offset_2)


                    ' Font, brush and pens are disposed before the variables are reused. Poi3 is a
                    ' Point structure and needs no disposal.
                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose()
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Yellow)
                    Poi3 = New Point(330, 50 + Offset_2)
                    g.DrawString("GAME TIME", Poi1, Poi2, Poi3)
                    Poi4 = New Pen(Color.DarkOrange, 12)
                    g.DrawLine(Poi4, 320, 80 + Offset_2, 650, 80 + Offset_2)
                    Poi5 = New Pen(Color.Yellow, 4)
                    ' Elapsed time fills at 0.01 px per tick from x = 330. At m_GameTime 20000 the
                    ' fill ends at 530, and it reaches the background's end of 650 at 32000.
                    g.DrawLine(Poi5, 330, 80 + Offset_2, CInt(330 + 0.01 * (m_GameTime)), 80 + Offset_2)

                    Poi1.Dispose() : Poi2.Dispose()
                    Poi1 = New Font("Geneva", 10, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Yellow)
                    Poi3 = New Point(330, 90 + Offset_2)
                    g.DrawString("PROCESS", Poi1, Poi2, Poi3)
                    ' The dial pens are released only here, after the last drawing in this block
                    ' that could use them.
                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose() : DrawPen.Dispose() : DrawPen2.Dispose()

                End If

                '生命体ゲージ表示
                If (m_Jiki_No = 2) Then
                    Offset_2 = 20
                    Dim DrawPen As Pen
                    Dim DrawPen2 As Pen

                    DrawPen = New Pen(Color.OrangeRed, 2)
                    g.DrawEllipse(DrawPen, 15, 25 + Offset_2, 110, 110)
                    g.DrawEllipse(DrawPen, 20, 30 + Offset_2, 100, 100)
                    DrawPen2 = New Pen(Color.OrangeRed, 10)
                    g.DrawEllipse(DrawPen2, 30, 40 + Offset_2, 80, 80)
                    g.DrawLine(DrawPen, 70, 80 + Offset_2, CInt(70 + 50 * Cos(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))), CInt(80 + Offset_2 + 50 * Sin(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))))
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.OrangeRed)
                    Poi3 = New Point(130, 50 + Offset_2)
                    g.DrawString("JIKI LIFE", Poi1, Poi2, Poi3)
                    Poi4 = New Pen(Color.DarkOrange, 16)
                    g.DrawLine(Poi4, 130, 80 + Offset_2, 250, 80 + Offset_2)
                    Poi5 = New Pen(Color.OrangeRed, 16)
                    g.DrawLine(Poi5, 130, 80 + Offset_2, CInt(250 - 1.5 * ch_Jiki1_1_BonBon_Cnt), 80 + Offset_2)


                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose()
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.OrangeRed)
                    Poi3 = New Point(330, 50 + Offset_2)
                    g.DrawString("GAME TIME", Poi1, Poi2, Poi3)
                    ' Unlike block 1, this block draws the time-bar background in the scheme
                    ' colour instead of DarkOrange.
                    Poi4 = New Pen(Color.OrangeRed, 12)
                    g.DrawLine(Poi4, 320, 80 + Offset_2, 650, 80 + Offset_2)
                    Poi5 = New Pen(Color.Yellow, 4)
                    g.DrawLine(Poi5, 330, 80 + Offset_2, CInt(330 + 0.01 * (m_GameTime)), 80 + Offset_2)

                    Poi1.Dispose() : Poi2.Dispose()
                    Poi1 = New Font("Geneva", 10, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.OrangeRed)
                    Poi3 = New Point(330, 90 + Offset_2)
                    g.DrawString("PROCESS", Poi1, Poi2, Poi3)
                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose() : DrawPen.Dispose() : DrawPen2.Dispose()

                End If

                '生命体ゲージ表示
                If (m_Jiki_No = 3) Then
                    Offset_2 = 20
                    Dim DrawPen As Pen
                    Dim DrawPen2 As Pen

                    DrawPen = New Pen(Color.Cyan, 2)
                    g.DrawEllipse(DrawPen, 15, 25 + Offset_2, 110, 110)
                    g.DrawEllipse(DrawPen, 20, 30 + Offset_2, 100, 100)
                    DrawPen2 = New Pen(Color.Cyan, 10)
                    g.DrawEllipse(DrawPen2, 30, 40 + Offset_2, 80, 80)
                    g.DrawLine(DrawPen, 70, 80 + Offset_2, CInt(70 + 50 * Cos(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))), CInt(80 + Offset_2 + 50 * Sin(4.7123889803846897 + (18 * ch_Jiki1_1_BonBon_Cnt) * (PI / 180))))
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Cyan)
                    Poi3 = New Point(130, 50 + Offset_2)
                    g.DrawString("JIKI LIFE", Poi1, Poi2, Poi3)
                    Poi4 = New Pen(Color.Blue, 16)
                    g.DrawLine(Poi4, 130, 80 + Offset_2, 250, 80 + Offset_2)
                    Poi5 = New Pen(Color.Cyan, 16)
                    g.DrawLine(Poi5, 130, 80 + Offset_2, CInt(250 - 1.5 * ch_Jiki1_1_BonBon_Cnt), 80 + Offset_2)


                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose()
                    Poi1 = New Font("Geneva", 12, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Cyan)
                    Poi3 = New Point(330, 50 + Offset_2)
                    g.DrawString("GAME TIME", Poi1, Poi2, Poi3)
                    Poi4 = New Pen(Color.Violet, 12)
                    g.DrawLine(Poi4, 320, 80 + Offset_2, 650, 80 + Offset_2)
                    Poi5 = New Pen(Color.Cyan, 4)
                    g.DrawLine(Poi5, 330, 80 + Offset_2, CInt(330 + 0.01 * (m_GameTime)), 80 + Offset_2)

                    Poi1.Dispose() : Poi2.Dispose()
                    Poi1 = New Font("Geneva", 10, FontStyle.Bold)
                    Poi2 = New SolidBrush(Color.Cyan)
                    Poi3 = New Point(330, 90 + Offset_2)
                    g.DrawString("PROCESS", Poi1, Poi2, Poi3)
                    Poi1.Dispose() : Poi2.Dispose() : Poi4.Dispose() : Poi5.Dispose() : DrawPen.Dispose() : DrawPen2.Dispose()

                End If

                ' The bottom bars sit outside the m_Jiki_No blocks and are drawn for every ship
                ' number.
                Dim Poi5_1 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim Poi5_2 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim Poi5_3 As Point = New Point(200, 650)
                ' Str puts a leading space before non-negative numbers, so the label reads "SHOT :
                ' 5" with two spaces.
                g.DrawString("SHOT : " + Str(ch_Jiki1_1_Shot1_1_Py_St), Poi5_1, Poi5_2, Poi5_3)
                Dim Poi5_4 As Pen = New Pen(Color.Red, 16)
                ' The red background is 2 × 98 = 196 px long, so at 2 px per unit a value of 98
                ' fills it exactly.
                g.DrawLine(Poi5_4, 200, 680, 200 + 2 * 98, 680)
                Dim Poi5_5 As Pen = New Pen(Color.Yellow, 16)
                g.DrawLine(Poi5_5, 200, 680, 200 + 2 * ch_Jiki1_1_Shot1_1_Py_St, 680)

                Dim Poi5_6 As Font = New Font("Geneva", 10, FontStyle.Bold)
                Dim Poi5_7 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim Poi5_8 As Point = New Point(470, 650)
                g.DrawString("BladeCircle : " + Str(ch_Jiki1_1_BonBon_Cnt), Poi5_6, Poi5_7, Poi5_8)
                Dim Poi5_9 As Pen = New Pen(Color.Magenta, 16)
                g.DrawLine(Poi5_9, 470, 680, 590, 680)
                Dim Poi5A1 As Pen = New Pen(Color.Yellow, 16)
                ' The bar rises 12 px per count over 0–10, reaching 590 at 10. Over 11–20 it falls
                ' back, from 590 at 11 to 482 at 20. Counts outside 0–20 show only the magenta
                ' background.
                If (ch_Jiki1_1_BonBon_Cnt >= 0) And (ch_Jiki1_1_BonBon_Cnt <= 10) Then
                    g.DrawLine(Poi5A1, 470, 680, 470 + 12 * ch_Jiki1_1_BonBon_Cnt, 680)
                End If
                If (ch_Jiki1_1_BonBon_Cnt >= 11) And (ch_Jiki1_1_BonBon_Cnt <= 20) Then
                    g.DrawLine(Poi5A1, 470, 680, 590 - 12 * (ch_Jiki1_1_BonBon_Cnt - 11), 680)
                End If

                Dim Poi6 As Font = New Font("Geneva", 12, FontStyle.Bold)
                Dim Poi7 As SolidBrush = New SolidBrush(Color.Yellow)
                Dim Poi8 As Point = New Point(1000, 650)

                Dim Poi9 As Pen = New Pen(Color.Red, 24)
                g.DrawLine(Poi9, 980 + 10, 680, 1190, 680)

                Dim Poi10 As Pen = New Pen(Color.Magenta, 16)

                ' The loop is inclusive, so ch_Teki1_1_BonBon_Cnt needs ch_Teki1_1_MAX + 1
                ' elements. Every enemy draws its label and bar at the same place, so the longest
                ' bar shows through.
                For Dim1 As Integer = 0 To ch_Teki1_1_MAX
                    g.DrawString("BAKUHATU", Poi6, Poi7, Poi8)

                    ' This uses the same rise-and-fall shape at 18 px per count. Count 10 and
                    ' count 11 both end at 1180, and count 20 ends at 1018.
                    If (ch_Teki1_1_BonBon_Cnt(Dim1) >= 0) And (ch_Teki1_1_BonBon_Cnt(Dim1) <= 10) Then
                        g.DrawLine(Poi10, 1000, 680, 1000 + 18 * ch_Teki1_1_BonBon_Cnt(Dim1), 680)
                    End If
                    If (ch_Teki1_1_BonBon_Cnt(Dim1) >= 11) And (ch_Teki1_1_BonBon_Cnt(Dim1) <= 20) Then
                        g.DrawLine(Poi10, 1000, 680, 1180 - 18 * (ch_Teki1_1_BonBon_Cnt(Dim1) - 11), 680)
                    End If
                Next
                ' The Point values (Poi5_3, Poi5_8, Poi8) are structures and are not disposed.
                Poi5_1.Dispose() : Poi5_2.Dispose() : Poi5_4.Dispose() : Poi5_5.Dispose() : Poi5_6.Dispose() : Poi5_7.Dispose()
                Poi5_9.Dispose() : Poi5A1.Dispose() : Poi6.Dispose() : Poi7.Dispose() : Poi9.Dispose() : Poi10.Dispose()
                g.Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The image's rectangle is chosen by three ranges of ch_GameOver_Scnt. Outside 41–180 nothing
    ''' is drawn, though the Graphics is still created and disposed.
    ''' </summary>
    Private Sub DisplayGameOverCG_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        '   ==================================================================================================

        If (ch_GameOver_Scnt >= 41) And (ch_GameOver_Scnt <= 70) Then
            ' The image grows from the screen centre (640, 360). At 41 its size is 0. At 70 it is
            ' drawn at (447, 264) with size 386 × 191, just short of the held rectangle.
            g.DrawImage(Img, CInt(640.0 - 6.65 * (ch_GameOver_Scnt - 41)), CInt(360.0 - 3.3 * (ch_GameOver_Scnt - 41)), CInt(13.3 * (ch_GameOver_Scnt - 41)), CInt(6.6 * (ch_GameOver_Scnt - 41)))
        End If
        If (ch_GameOver_Scnt >= 71) And (ch_GameOver_Scnt <= 150) Then
            ' For 80 steps the image is held at 400 × 200 with its top-left at (440, 260), which
            ' centres it on (640, 360).
            g.DrawImage(Img, 440, 260, 400, 200)
        End If
        If (ch_GameOver_Scnt >= 151) And (ch_GameOver_Scnt <= 180) Then
            ' This mirrors the grow phase back toward the centre. At 180 it is drawn at (633, 356)
            ' with size 14 × 9.
            g.DrawImage(Img, CInt(440 + 6.65 * (ch_GameOver_Scnt - 151)), CInt(260 + 3.3 * (ch_GameOver_Scnt - 151)), CInt(400 - 13.3 * (ch_GameOver_Scnt - 151)), CInt(200 - 6.6 * (ch_GameOver_Scnt - 151)))
        End If

        g.Dispose()
    End Sub

    Private Sub DisplayGameOver1_1_1(ByVal CanvasWork As Bitmap)
        '   ==================================================================================================
        Dim Moji1 As String
        Dim Poi1 As Font
        Dim Poi2 As SolidBrush
        Dim Poi3 As Point

        ' A value of 2 or more runs the sequence. The counter advances once per call, so all phase
        ' timings count calls rather than time.
        If (ch_Jiki1_1_Active >= 2) Then
            '数量が0なら
            ch_GameOver_Scnt += 1

            ' For the first 40 steps the banner is drawn at (530, 300), shifted by the difference
            ' of two Rnd.Next(10) draws on each axis, so it shakes from call to call.
            If (ch_GameOver_Scnt >= 1) And (ch_GameOver_Scnt <= 40) Then
                Moji1 = "GAME OVER"
                Poi1 = New Font("Geneva", 32, FontStyle.Bold)
                Poi2 = New SolidBrush(Color.Yellow)
                Poi3 = New Point(530 + Rnd.Next(10) - Rnd.Next(10), 300 + Rnd.Next(10) - Rnd.Next(10))
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                g.DrawString(Moji1, Poi1, Poi2, Poi3)
                g.Dispose() : Poi1.Dispose() : Poi2.Dispose()
            End If

            ' The image comes from the PictureBox for the current m_Jiki_No. Any other value gets
            ' only the banner.
            If (m_Jiki_No = 1) Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver00.Image)
            End If

            If (m_Jiki_No = 2) Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver01.Image)
            End If

            If (m_Jiki_No = 3) Then
                DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver02.Image)
            End If

            ' After the shrink phase ends at 180, the sequence closes. It sets ch_Jiki1_1_Active
            ' back to 1, which stops further counting, and restores the lives count.
            If (ch_GameOver_Scnt >= 181) Then
                'GameOver終了
                ch_GameOver_Scnt = 180 + 3
                ch_Jiki1_1_Active = 1
                '初期数量で復活
                m_Jiki_Suu = 10

            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the remaining-lives text in a small 6 pt font at y = 26. Suu600 shifts it horizontally
    ''' from x = 52, and the colour matches the gauge scheme for m_Jiki_No.
    ''' </summary>
    Private Sub Draw_Ptn_JikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        '   ==================================================================================================
        Dim Moji1 As String
        Dim Poi1 As Font
        Dim Poi2 As SolidBrush
        Dim Poi3 As Point

        '残機数値指定
        If (m_Jiki_No = 1) Then
            ' Str adds a leading space for non-negative values, so 10 lives reads "JIKI SUU : ▶ *
            ' 10".
            Moji1 = "JIKI SUU : ▶ * " + Str(m_Jiki_Suu)
            Poi1 = New Font("Geneva", 6, FontStyle.Bold)
            Poi2 = New SolidBrush(Color.Yellow)
            Poi3 = New Point(52 + Suu600, 26)
            g.DrawString(Moji1, Poi1, Poi2, Poi3)
            Poi1.Dispose() : Poi2.Dispose()
        End If

        '残機数値指定
        If (m_Jiki_No = 2) Then
            Moji1 = "JIKI SUU : ▶ * " + Str(m_Jiki_Suu)
            Poi1 = New Font("Geneva", 6, FontStyle.Bold)
            Poi2 = New SolidBrush(Color.OrangeRed)
            Poi3 = New Point(52 + Suu600, 26)
            g.DrawString(Moji1, Poi1, Poi2, Poi3)
            Poi1.Dispose() : Poi2.Dispose()
        End If

        '残機数値指定
        If (m_Jiki_No = 3) Then
            Moji1 = "JIKI SUU : ▶ * " + Str(m_Jiki_Suu)
            Poi1 = New Font("Geneva", 6, FontStyle.Bold)
            Poi2 = New SolidBrush(Color.Cyan)
            Poi3 = New Point(52 + Suu600, 26)
            g.DrawString(Moji1, Poi1, Poi2, Poi3)
            Poi1.Dispose() : Poi2.Dispose()
        End If

        ' When m_Jiki_No is not 1, 2 or 3, only this Graphics is created and released, and nothing
        ' is drawn.
        g.Dispose()
    End Sub


End Class
