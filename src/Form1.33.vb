' Draws onto a bitmap canvas the cut-in picture sequences, the scrolling staff roll and the
' closing text cards, each one gated on m_GameTime windows and on m_Back_No being 1 to 7.
' DisplayText_CdCg01 splits ticks 9001 to 11000 into 200-tick slots. It hands each slot to
' DisplayCdCg1_1_1 or Draw_2DTextCg1_1_1 with an offset that turns the global tick into a local
' count of 1 to 200. DrawStaffRoll1_1_1 seeds the shared scroll position ch_StaffRoll1_1_Px/Py at
' tick 10999. From tick 11000 it draws the ship strip and credit text for the current m_Jiki_No
' and moves that position up one pixel per call. Ship rows and credit lines use the same 160 px
' spacing and shake band, so each ship shakes with its line.
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form





    ''' <summary>
    ''' Plays one 200-tick cut-in, with local time t = m_GameTime - Suu200. For t 1 to 36, ImageCg1
    ''' spins and grows in. For t 37 to 50 it sits flat over ImageCg2. For t 51 to 70 it slides off
    ''' in the direction M_St picks, which uncovers ImageCg2. ImageCg2 stays up to t 164, then spins
    ''' and shrinks away until t 200. Outside t 1 to 200 nothing is drawn.
    ''' </summary>
    Private Sub DisplayCdCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image, ByVal ImageCg2 As Image, ByVal Suu200 As Integer, ByVal M_St As Integer)
        Dim grap As Graphics

        ' ImageCg2 is drawn before ImageCg1's blocks further down, so during t 37 to 70 ImageCg1
        ' covers it. At t 164 this flat draw and the rotated draw below both run, but at that tick
        ' the rotated one has angle 0 and full size, so they match.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 164 + Suu200 Then
            grap = Graphics.FromImage(CanvasWork)
            grap.DrawImage(ImageCg2, 340, 60, 600, 600)
            grap.Dispose()
        End If
        ' Shrink-out is the mirror of the grow-in below: each tick the image turns a further 10
        ' degrees the other way and loses 16.6 px of size, taking 8.3 px off each side so it stays
        ' centred. At t 200 it is CInt(600 - 16.6*36) = 2 px wide at x CInt(638.8) = 639.
        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then

            Dim mat As New System.Drawing.Drawing2D.Matrix()
            ' (640, 360) is the centre of the 600x600 placement at (340, 60), so the picture turns
            ' about its own middle.
            mat.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = mat
            g.DrawImage(ImageCg2, CInt(340 + 8.3 * (m_GameTime - (164 + Suu200))), CInt(60 + 8.3 * (m_GameTime - (164 + Suu200))), CInt(600 - 16.6 * (m_GameTime - (164 + Suu200))), CInt(600 - 16.6 * (m_GameTime - (164 + Suu200))))
            g.Dispose()
            mat.Dispose()

        End If
        ' Grow-in: at t 1 the size is 0. At t 36 the size is CInt(16.6*35) = 581, the left edge is
        ' CInt(640 - 290.5) = 350 (CInt rounds the half to even), and the rotation is 350 degrees.
        ' The next tick hands over to the flat 600 px draw.
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then

            Dim mat As New System.Drawing.Drawing2D.Matrix()
            mat.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(640, 360))
            Dim g As Graphics = Graphics.FromImage(CanvasWork)
            g.Transform = mat
            g.DrawImage(ImageCg1, CInt(640 - 8.3 * (m_GameTime - (1 + Suu200))), CInt(360 - 8.3 * (m_GameTime - (1 + Suu200))), CInt(16.6 * (m_GameTime - (1 + Suu200))), CInt(16.6 * (m_GameTime - (1 + Suu200))))
            g.Dispose()
            mat.Dispose()

        End If
        ' This flat hold starts at t 37, one tick after the grow-in ends, so ImageCg1 is never
        ' drawn twice in the same frame.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 50 + Suu200 Then
            grap = Graphics.FromImage(CanvasWork)
            grap.DrawImage(ImageCg1, 340, 60, 600, 600)
            grap.Dispose()
        End If
        ' Slide-out moves 70 px per tick sideways or 50 px per tick vertically. By t 70, M_St 0
        ' has moved the image 19*70 = 1330 px left, to x = -990.
        If m_GameTime >= 51 + Suu200 And m_GameTime <= 70 + Suu200 Then

            ' Only M_St 0 (left), 1 (up), 2 (right) and 3 (down) draw. Any other value leaves
            ' ImageCg1 off screen for t 51 to 70.
            If M_St = 0 Then
                grap = Graphics.FromImage(CanvasWork)
                grap.DrawImage(ImageCg1, 340 - 70 * (m_GameTime - (51 + Suu200)), 60, 600, 600)
                grap.Dispose()
            End If

            If M_St = 1 Then
                grap = Graphics.FromImage(CanvasWork)
                grap.DrawImage(ImageCg1, 340, 60 - 50 * (m_GameTime - (51 + Suu200)), 600, 600)
                grap.Dispose()
            End If

            If M_St = 2 Then
                grap = Graphics.FromImage(CanvasWork)
                grap.DrawImage(ImageCg1, 340 + 70 * (m_GameTime - (51 + Suu200)), 60, 600, 600)
                grap.Dispose()
            End If

            If M_St = 3 Then
                grap = Graphics.FromImage(CanvasWork)
                grap.DrawImage(ImageCg1, 340, 60 + 50 * (m_GameTime - (51 + Suu200)), 600, 600)
                grap.Dispose()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Runs the cut-in block from ticks 9001 to 11000 in ten back-to-back 200-tick slots: a text
    ''' card, eight picture pairs, then a closing text card. Each slot passes its start tick minus
    ''' one as the offset, so the callee sees 1 to 200. For example, at tick 9450 the slot starting
    ''' at 9401 is active with offset 9400, so local t = 50 and PicCdCg02 is held flat over
    ''' PicCdCg01.
    ''' </summary>
    Private Sub DisplayText_CdCg01(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            If (m_GameTime >= 9001) And (m_GameTime <= 9200) Then 'タイトル - 陰極線とレーザー
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CdCg00.Image, 9000)
            End If

            If (m_GameTime >= 9201) And (m_GameTime <= 9400) Then 'タイトル - 陰極線とレーザー
                ' Slide directions run 0, 1, 2, 3, 0, 1, 0, 1 across the eight picture slots. A
                ' new slot needs its range, offset and M_St kept in step.
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 9200, 0)
            End If
            If (m_GameTime >= 9401) And (m_GameTime <= 9600) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 9400, 1)
            End If
            If (m_GameTime >= 9601) And (m_GameTime <= 9800) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 9600, 2)
            End If
            If (m_GameTime >= 9801) And (m_GameTime <= 10000) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 9800, 3)
            End If
            If (m_GameTime >= 10001) And (m_GameTime <= 10200) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 10000, 0)
            End If
            If (m_GameTime >= 10201) And (m_GameTime <= 10400) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 10200, 1)
            End If
            If (m_GameTime >= 10401) And (m_GameTime <= 10600) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg12.Image, PicCdCg15.Image, 10400, 0)
            End If
            If (m_GameTime >= 10601) And (m_GameTime <= 10800) Then 'タイトル - 陰極線とレーザー
                DisplayCdCg1_1_1(CanvasWork, PicCdCg14.Image, PicCdCg13.Image, 10600, 1)
            End If

            ' This closing card's range ends at 11000, the same tick the staff roll in
            ' DrawStaffRoll1_1_1 begins, so on tick 11000 both can draw.
            If (m_GameTime >= 10801) And (m_GameTime <= 11000) Then 'タイトル - 陰極線とレーザー
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_EndCd00.Image, 10800)
            End If


        End If
    End Sub


    ''' <summary>
    ''' Draws 13 copies of the ship strip, one per credit line, each 160 px below the previous one
    ''' and scrolling with ch_StaffRoll1_1_Py. Nothing is drawn unless m_Kz_Staff_Roll_On is 1.
    ''' </summary>
    Private Sub Draw_Kz_Stf1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)
        Dim i As Integer

        If m_Kz_Staff_Roll_On = 1 Then
            For i = 0 To 12

                ' Copy i sits at Py + 160*i, so this test holds exactly when that copy's own y
                ' (before the fixed offset) lies in 160 to 320. It is the same band that shakes
                ' credit line i. Both ends are inclusive, so at Py = 160 copies 0 and 1 shake
                ' together.
                If ch_StaffRoll1_1_Py >= 160 - (160 * i) And ch_StaffRoll1_1_Py <= 320 - (160 * i) Then
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    ' Ship 1 sits at Px - 174 and Py + 160*i - 45 and jitters by -19 to +19 px. It
                    ' is drawn 360 by 120.
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 + 34 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + (160 * i) - 54 + 6 + 3 + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    grap.Dispose()

                Else
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    ' Copies outside the band are drawn at the same base point without jitter.
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 + 34, ch_StaffRoll1_1_Py + (160 * i) - 54 + 6 + 3, 360, 120)
                    grap.Dispose()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same 13-copy layout and shake band as Draw_Kz_Stf1_0, but with a different base point: the
    ''' ship sits at Px - 177 and Py + 160*i - 48.
    ''' </summary>
    Private Sub Draw_Kz_Stf2_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)
        Dim i As Integer

        If m_Kz_Staff_Roll_On = 1 Then
            For i = 0 To 12

                If ch_StaffRoll1_1_Py >= 160 - (160 * i) And ch_StaffRoll1_1_Py <= 320 - (160 * i) Then
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    ' The two Rnd.Next(20) draws are subtracted, giving a shake that is centred on
                    ' the base point and new every call.
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + (160 * i) - 54 + 6 + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    grap.Dispose()

                Else
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177, ch_StaffRoll1_1_Py + (160 * i) - 54 + 6, 360, 120)
                    grap.Dispose()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same layout again, with the base point shifted 8 px further left to Px - 185 and Py + 160*i
    ''' - 48.
    ''' </summary>
    Private Sub Draw_Kz_Stf3_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)
        Dim i As Integer

        If m_Kz_Staff_Roll_On = 1 Then
            For i = 0 To 12

                If ch_StaffRoll1_1_Py >= 160 - (160 * i) And ch_StaffRoll1_1_Py <= 320 - (160 * i) Then
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8 + Rnd.Next(20) - Rnd.Next(20), ch_StaffRoll1_1_Py + (160 * i) - 54 + 6 + Rnd.Next(20) - Rnd.Next(20), 360, 120)
                    grap.Dispose()

                Else
                    Dim grap As Graphics
                    grap = Graphics.FromImage(CanvasWork)
                    grap.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8, ch_StaffRoll1_1_Py + (160 * i) - 54 + 6, 360, 120)
                    grap.Dispose()
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Draws the 13 credit lines in YMC_Color. Line k sits at Px, Py + 160*k. A line shakes by the
    ''' difference of two Rnd.Next(10) draws while its own y lies between 160 and 320. Every line is
    ''' drawn on every call, even when it is off the canvas.
    ''' </summary>
    Private Sub Draw_Ptn_StaffRoll1_1_1(ByVal CanvasWork As Bitmap, ByVal YMC_Color As Color)
        Dim grap As Graphics
        Dim Fnt As New System.Drawing.Font("Geneva", 11, FontStyle.Bold)
        Dim Fnt2 As New System.Drawing.Font("Geneva", 12, FontStyle.Bold)
        Dim Br_m As New SolidBrush(YMC_Color)

        grap = Nothing

        ' The band for line k is Py in 160 - 160*k to 320 - 160*k. Each block below shifts both
        ' bounds down 160 and the offset up 160, and the next block must keep that pattern.
        If (ch_StaffRoll1_1_Py >= 160) And (ch_StaffRoll1_1_Py <= 320) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("STAFF ROLL", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("STAFF ROLL", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= 0) And (ch_StaffRoll1_1_Py <= 160) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 160 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Programing   T. Norsatix", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Programing   T. Norsatix", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -160) And (ch_StaffRoll1_1_Py <= 0) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 320 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("CG   Weltevik Norsatix", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("CG   Weltevik Norsatix", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -320) And (ch_StaffRoll1_1_Py <= -160) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 480 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("BGM  Obrerel Vale", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("BGM  Obrerel Vale", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -480) And (ch_StaffRoll1_1_Py <= -320) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 640 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Produce  Talsarix Quill", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Produce  Talsarix Quill", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -640) And (ch_StaffRoll1_1_Py <= -480) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 800 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Text  Zalnetor", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Text  Zalnetor", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -800) And (ch_StaffRoll1_1_Py <= -640) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 960 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Test Play   Sample Tester", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Test Play   Sample Tester", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -960) And (ch_StaffRoll1_1_Py <= -800) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1120 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Hp  FENNEFEN GAME WORLD", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Hp  FENNEFEN GAME WORLD", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        ' Unlike its neighbours, this line's offset comes from B1280 rather than a literal, so its
        ' row and its shake band only line up if B1280 matches the 160-step pattern.
        If (ch_StaffRoll1_1_Py >= -1120) And (ch_StaffRoll1_1_Py <= -960) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + B1280 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Hp  FENNEFEN STG COM", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + B1280)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Hp  FENNEFEN STG COM", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -1280) And (ch_StaffRoll1_1_Py <= -1120) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1440 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Hp  ONLINE PIXEL BEAT", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Hp  ONLINE PIXEL BEAT", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -1440) And (ch_StaffRoll1_1_Py <= -1280) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1600 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Blog  FENNEFEN BLOG", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Blog  FENNEFEN BLOG", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -1600) And (ch_StaffRoll1_1_Py <= -1440) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1760 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("Ci-en  FENNEFEN", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("Ci-en  FENNEFEN", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
        If (ch_StaffRoll1_1_Py >= -1760) And (ch_StaffRoll1_1_Py <= -1600) Then
            Dim Pos As New Point(ch_StaffRoll1_1_Px + Rnd.Next(10) - Rnd.Next(10), ch_StaffRoll1_1_Py + 1920 + Rnd.Next(10) - Rnd.Next(10))

            grap = Graphics.FromImage(CanvasWork)

            grap.DrawString("(c)2025  FENNEFEN", Fnt, Br_m, Pos)
            grap.Dispose()
        Else
            Dim Pos As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)

            grap = Graphics.FromImage(CanvasWork)
            grap.DrawString("(c)2025  FENNEFEN", Fnt, Br_m, Pos)
            grap.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Drives the staff roll and the ending text cards from m_GameTime, and only acts while
    ''' m_Back_No is 1 to 7.
    ''' </summary>
    Private Sub DrawStaffRoll1_1_1(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1) And (m_Back_No <= 7) Then

            ' Resets the scroll before the roll starts, with Px at 390 and Py at 820. It fires
            ' only on a call made at exactly tick 10999. If that tick is skipped, the roll starts
            ' from whatever position was left over.
            If (m_GameTime = 10999) Then
                ch_StaffRoll1_1_Px = 390
                ch_StaffRoll1_1_Py = 820

                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If

            If (m_GameTime >= 11000) And (m_GameTime <= 15000) Then 'タイトル - 陰極線とレーザー

                ' m_Jiki_No chooses both the ship strip and the text colour: 1 is yellow, 2
                ' orange-red and 3 cyan. For any other value nothing is drawn, but Py still moves.
                If m_Jiki_No = 1 Then
                    Draw_Kz_Stf1_0(CanvasWork, PicKz_Stf_1_0.Image)

                    Draw_Ptn_StaffRoll1_1_1(CanvasWork, Color.Yellow)
                End If
                If m_Jiki_No = 2 Then
                    Draw_Kz_Stf2_0(CanvasWork, PicKz_Stf_2_0.Image)

                    Draw_Ptn_StaffRoll1_1_1(CanvasWork, Color.OrangeRed)
                End If
                If m_Jiki_No = 3 Then
                    Draw_Kz_Stf3_0(CanvasWork, PicKz_Stf_3_0.Image)

                    Draw_Ptn_StaffRoll1_1_1(CanvasWork, Color.Cyan)
                End If

                ' The move comes after drawing, so the first frame shows Py = 820. Px gets 0 added
                ' and stays at 390, so the roll is purely vertical.
                ch_StaffRoll1_1_Px += 0
                ch_StaffRoll1_1_Py -= 1



            End If
            ' Each ending card gets its start tick minus one as offset, so Draw_2DTextCg1_1_1 sees
            ' local ticks 1 to 200. The gaps between the three windows leave frames with no card.
            If (m_GameTime >= 17591) And (m_GameTime <= 17790) Then 'エンディング
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGOA00.Image, 17590)
            End If
            If (m_GameTime >= 17801) And (m_GameTime <= 18000) Then 'エンディング
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGCA00.Image, 17800)
            End If
            If (m_GameTime >= 18311) And (m_GameTime <= 18510) Then 'エンディング
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GoodLuck00.Image, 18310)
            End If

        End If
    End Sub


End Class
