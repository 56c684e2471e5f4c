' Simulates and draws effects tied to the player and enemies: fragments that burst from an enemy
' once a shot flag is raised, a spiral of particles and a rotating blade during the player's
' BonBon_Cnt sequence, and items spawned at enemies that home in on the player. Each effect keeps
' per-slot state in parallel Form-level arrays with an active flag. A Move routine advances one
' tick and a Display routine paints the same arrays onto CanvasWork, so Move should run first each
' frame. Freed slots are parked at fixed far-off coordinates, and a slot leaving -100..1380 by
' -100..820 is parked and deactivated.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '-------------- Main Character ---------------
    Private Sub MoveJiki1_1_Stb1_1_Shot1_1()

        Dim no0 As Integer
        Dim no1 As Integer
        Dim no2 As Integer

        ' Walks every enemy, every player shot and every fragment slot. Fragment state is indexed
        ' (enemy, shot, fragment), while the trigger flag Shot1_1_Stb is indexed (shot, enemy), so
        ' the index order is swapped between the two arrays.
        For no0 = 0 To ch_Teki1_1_MAX
            For no1 = 0 To ch_Jiki1_1_Shot1_1_MAX
                For no2 = 0 To ch_Jiki1_1_Stb1_1_Shot1_1_MAX
                    ' An idle fragment is respawned only while the shot's flag for this enemy is
                    ' set. The flag is cleared as soon as one fragment of the group leaves the
                    ' screen, so from then on later idle slots in the same group stop respawning.
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(no0, no1, no2) = 0 And ch_Jiki1_1_Shot1_1_Stb(no1, no0) = 1 Then
                        ' Fragments start 15 pixels right of and below the enemy's position.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) = ch_Teki1_1_Px(no0) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) = ch_Teki1_1_Py(no0) + 15
                        ' Each Next(20) gives 0 to 19, so the step ranges from -23 to 15 per tick.
                        ' For example, draws of 3 and 10 give 3 - 10 - 4 = -11.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(no0, no1, no2) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(no0, no1, no2) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(no0, no1, no2) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(no0, no1, no2) = 0
                    End If
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(no0, no1, no2) = 1 Then
                        ' The move uses the current step before the correction below. A fragment
                        ' spawned with a step such as -2 moves by -2 once and then by 20 on every
                        ' later tick.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(no0, no1, no2)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(no0, no1, no2)
                        ' Steps from -4 through 0 are replaced by 20. Every active fragment
                        ' therefore keeps a step of at least 5 pixels in size on both axes until
                        ' it crosses an edge and is freed.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(no0, no1, no2) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dx(no0, no1, no2) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dx(no0, no1, no2) = 20
                        End If
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(no0, no1, no2) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dy(no0, no1, no2) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dy(no0, no1, no2) = 20
                        End If
                        ' Bounds are tested after the move. Leaving the area parks this fragment,
                        ' deactivates it and clears the trigger flag shared by the whole (shot,
                        ' enemy) group.
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) >= 1380 _
                            Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) <= -100 Or ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) >= 820 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) = -3550
                            ch_Jiki1_1_Shot1_1_Stb(no1, no0) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(no0, no1, no2) = 0
                        End If
                    End If
                Next no2
            Next no1
        Next no0

    End Sub

    ''' <summary>
    ''' Draws every active fragment from the PicHahenen_0_7 strip, but only when m_Teki_Bakuen_On is
    ''' 1.
    ''' </summary>
    Private Sub DisplayJiki1_1_Shot1_1_1_Stb1_1_1(ByVal CanvasWork As Bitmap)

        Dim no0 As Integer
        Dim no1 As Integer
        Dim no2 As Integer

        If m_Teki_Bakuen_On = 1 Then
            For no0 = 0 To ch_Teki1_1_MAX
                For no1 = 0 To ch_Jiki1_1_Shot1_1_MAX
                    For no2 = 0 To ch_Jiki1_1_Stb1_1_Shot1_1_MAX
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Active(no0, no1, no2) = 1 Then
                            ' A new Graphics is created and disposed for each fragment, so nothing
                            ' from one draw carries into the next.
                            With Graphics.FromImage(CanvasWork)
                                ' The fragment index picks an 8x8 source cell at x = 8 * no2 and a
                                ' destination that shrinks by 2 pixels per index while staying
                                ' centred on the fragment. For example, no2 = 0 draws 16x16 at Px
                                ' - 8, and no2 = 3 draws 10x10 at Px - 5 from source x 24.
                                .DrawImage(PicHahenen_0_7.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(no0, no1, no2) - 8 + no2, ch_Jiki1_1_Stb1_1_Shot1_1_Py(no0, no1, no2) - 8 + no2), New Size(16 - 2 * no2, 16 - 2 * no2)), _
                                    New Rectangle(New Point(8 * no2, 0), New Size(8, 8)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                    Next no2
                Next no1
            Next no0
        End If
    End Sub


    '-------------- Main Character Next 01 ---------------
    Private Sub InitJiki1_1_Bakuhatuen1_1_0()

        ' Parks every particle slot at (-2550, -3550) and clears its motion, spin counter, angle
        ' and active flag. The per-slot bonbon flags read by the display routine are not touched
        ' here.
        For no = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ch_Jiki1_1_Bakuhatuen1_1_0_x(no) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(no) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(no) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(no) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dr(no) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 0
        Next no
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Spawns and moves the particle spiral around the player. Slots refill only while the player
    ''' is active and BonBon_Cnt is between 10 and 40. After that window, existing particles keep
    ''' moving until they leave the area.
    ''' </summary>
    Private Sub MoveJiki1_1_Bakuhatuen1_1_0()

        For no = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 0 And ch_Jiki1_1_Active >= 1 Then
                    ' Particles appear at the player's position offset by (60, 25).
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(no) = ch_Jiki1_1_Px + 60
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(no) = ch_Jiki1_1_Py + 25
                    ' Each Next(64) gives 0 to 63, so dx ranges from 8 to 134 and dy from -71 to
                    ' 55. A fresh dx is never zero, while a fresh dy can be.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(no) = Rnd.Next(64) + Rnd.Next(64) + 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(no) = Rnd.Next(64) - Rnd.Next(64) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 1
                End If
            End If
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 1 Then
                ' drt is a per-particle tick counter. Spawning resets neither it nor dr, so a
                ' reused slot continues from its earlier counter and angle.
                ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) += 1
                ' Slots 0 to 63 turn one way and slots from 64 upward turn the other way,
                ' splitting the burst into two counter-rotating spirals.
                If no >= 0 And no <= 63 Then
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) <= 180 Then
                        ' Each tick adds 0.1 pi radians, so the heading completes a full turn
                        ' every 20 ticks while drt is 1 to 180.
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(no) += 0.05 * Math.PI * 2
                    End If
                    ' At 181 the counter wraps to 0. That tick the heading is unchanged, and the
                    ' next increment restarts it at 1.
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) = 0
                    End If
                End If
                If no >= 64 And no <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) >= 1 And ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) <= 180 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(no) -= 0.05 * Math.PI * 2
                    End If
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) = 0
                    End If
                End If
                ' The step length is the base speed plus drt plus jitter of -19 to 19, projected
                ' onto the rotating heading, so the path widens as drt grows. For example, dx 40,
                ' drt 10, zero jitter and dr 0 move the particle 50 pixels right. CInt rounds each
                ' product to a whole-pixel step.
                ch_Jiki1_1_Bakuhatuen1_1_0_x(no) += CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dx(no) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) + Rnd.Next(20) - Rnd.Next(20)) * Math.Cos(ch_Jiki1_1_Bakuhatuen1_1_0_dr(no)))
                ch_Jiki1_1_Bakuhatuen1_1_0_y(no) += CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dy(no) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(no) + Rnd.Next(20) - Rnd.Next(20)) * Math.Sin(ch_Jiki1_1_Bakuhatuen1_1_0_dr(no)))
                ' A zero base speed on either axis is replaced by -20, so the particle keeps a
                ' nonzero base component.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(no) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(no) = -20
                End If
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(no) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(no) = -20
                End If
                ' Particles outside the play area are parked and freed for the next spawn.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(no) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_x(no) >= 1380 _
                    Or ch_Jiki1_1_Bakuhatuen1_1_0_y(no) <= -100 Or ch_Jiki1_1_Bakuhatuen1_1_0_y(no) >= 820 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(no) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(no) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 0
                End If
            End If
        Next no

    End Sub

    ''' <summary>
    ''' Draws active particles whose bonbon flag is 0, once m_Back_No is at least 1. Each slot index
    ''' selects one of four 80x80 cells from PicZbak5bb and a scaled size. Every draw is centred on
    ''' the particle by offsetting it by half its size.
    ''' </summary>
    Private Sub DisplayJiki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)

        For no = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(no) = 1 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(no) = 0 Then
                    If m_Back_No >= 1 Then
                        ' Slots 0 to 15 use the cell at x 80, shrunk to 20x20.
                        If no >= 0 And no <= 15 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 10), New Size(20, 20)), _
                                    New Rectangle(New Point(80, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        ' Slots 16 to 31 use the cell at x 160, drawn at 40x40.
                        If no >= 16 And no <= 31 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 20), New Size(40, 40)), _
                                    New Rectangle(New Point(160, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        ' Slots 32 to 47 use the cell at x 240, drawn at 60x60.
                        If no >= 32 And no <= 47 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 30), New Size(60, 60)), _
                                    New Rectangle(New Point(240, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        ' Slots 48 to 64 use the cell at x 400, drawn at the full 80x80.
                        If no >= 48 And no <= 64 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 40), New Size(80, 80)), _
                                    New Rectangle(New Point(400, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If

                        ' From slot 65 the same four sizes and cells repeat, in bands 65–79,
                        ' 80–96, 97–109 and 110 up to the maximum.
                        If no >= 65 And no <= 79 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 10, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 10), New Size(20, 20)), _
                                    New Rectangle(New Point(80, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If

                        If no >= 80 And no <= 96 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 20, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 20), New Size(40, 40)), _
                                    New Rectangle(New Point(160, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        If no >= 97 And no <= 109 Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 30, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 30), New Size(60, 60)), _
                                    New Rectangle(New Point(240, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                        If no >= 110 And no <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                            With Graphics.FromImage(CanvasWork)
                                .DrawImage(PicZbak5bb.Image, _
                                    New Rectangle(New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(no) - 40, ch_Jiki1_1_Bakuhatuen1_1_0_y(no) - 40), New Size(80, 80)), _
                                    New Rectangle(New Point(400, 0), New Size(80, 80)), _
                                    GraphicsUnit.Pixel)
                                .Dispose()
                            End With
                        End If
                    End If
                End If
            End If
        Next no

    End Sub

    '---------------------------------------------------------------------------------------
    Private Sub Draw_Ptn_Jiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image, ByVal Kakudo As Integer)

        ' BonBon_Cnt drives a three-phase blade animation anchored at (Px + 120, Py + 30). Ticks
        ' 1–10 grow the image, ticks 11–31 spin it at full size, and ticks 31–41 shrink it.
        If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
            With Graphics.FromImage(CanvasWork)
                ' Width grows by 42 and height by 10 per tick while the top moves up 5, keeping
                ' the image vertically centred on Py + 30. Tick 1 draws 0x0, and tick 10 draws
                ' 378x90 with its top at Py - 15.
                .DrawImage(Img, _
                    New Rectangle(New Point(ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 30 - 5 * (ch_Jiki1_1_BonBon_Cnt - 1)), New Size(42 * (ch_Jiki1_1_BonBon_Cnt - 1), 10 * (ch_Jiki1_1_BonBon_Cnt - 1))), _
                    New Rectangle(New Point(0, 0), New Size(420, 100)), _
                    GraphicsUnit.Pixel)
                .Dispose()
            End With
        End If
        If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 31 Then
            Dim mx As Drawing2D.Matrix = New Drawing2D.Matrix()
            ' RotateAt takes degrees, so the angle is Kakudo times the ticks since 11. At tick 31
            ' this is 20 * Kakudo, which for the values passed in (18, 36, 54) gives 360, 720 or
            ' 1080 degrees, that is one, two or three full turns.
            mx.RotateAt(Kakudo * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 30))
            With Graphics.FromImage(CanvasWork)
                ' Setting Transform makes the full-size draw below rotate about the anchor point.
                ' The matrix is disposed after the Graphics that uses it.
                .Transform = mx
                .DrawImage(Img, _
                    New Rectangle(New Point(ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 30 - 50), New Size(420, 100)), _
                    New Rectangle(New Point(0, 0), New Size(420, 100)), _
                    GraphicsUnit.Pixel)
                .Dispose()
                mx.Dispose()
            End With
        End If
        ' Tick 31 also falls in the spin range, so that frame draws the blade twice. Both draws
        ' are at a whole number of turns and therefore in the same orientation.
        If ch_Jiki1_1_BonBon_Cnt >= 31 And ch_Jiki1_1_BonBon_Cnt <= 41 Then
            With Graphics.FromImage(CanvasWork)
                ' The shrink mirrors the growth. Tick 31 draws 420x100 with its top at Py - 20,
                ' and tick 41 reaches 0x0, with the top sinking 5 per tick to hold the centre at
                ' Py + 30.
                .DrawImage(Img, _
                    New Rectangle(New Point(ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 30 - 50 + 5 * (ch_Jiki1_1_BonBon_Cnt - 31)), New Size(420 - 42 * (ch_Jiki1_1_BonBon_Cnt - 31), 100 - 10 * (ch_Jiki1_1_BonBon_Cnt - 31))), _
                    New Rectangle(New Point(0, 0), New Size(420, 100)), _
                    GraphicsUnit.Pixel)
                .Dispose()
            End With
        End If

    End Sub

    ''' <summary>
    ''' Shows the blade only while m_Muteki_On is 0. The player type in m_Jiki_No picks the image
    ''' and the rotation step, and any value other than 1, 2 or 3 draws nothing.
    ''' </summary>
    Private Sub DisplayJiki1_1_BladeCircle1_1_1(ByVal CanvasWork As Bitmap)

        If m_Muteki_On = 0 Then
            If m_Jiki_No = 1 Then
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_1_Bld1_1_1.Image, 18)
            End If
            If m_Jiki_No = 2 Then
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_2_Bld1_1_1.Image, 36)
            End If
            If m_Jiki_No = 3 Then
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_3_Bld1_1_1.Image, 54)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Parks every item slot of every enemy at (-5550, 5550) and clears motion, counters and both
    ''' state flags. It then resets the speed bonus that collecting items builds up.
    ''' </summary>
    Private Sub InitItem1_1()

        For no0 = 0 To ch_Teki1_1_MAX
            For no1 = 0 To ch_Item1_1_MAX
                ch_Item1_1_x(no0, no1) = -5550
                ch_Item1_1_y(no0, no1) = 5550
                ch_Item1_1_dx(no0, no1) = 0
                ch_Item1_1_dy(no0, no1) = 0

                ch_Item1_1_cnt1_1(no0, no1) = 0
                ch_Item1_1_cn1_1(no0, no1) = 0
                ch_Item1_1_drt1_1(no0, no1) = 0
                ch_Item1_1_dr1_1(no0, no1) = 0

                ch_Item1_1_acnt(no0, no1) = 0
                ch_Item1_1_acn(no0, no1) = 0
                ch_Item1_1_Active(no0, no1) = 0
                ch_Item1_1_Active2(no0, no1) = 0
            Next no1
        Next no0

        ch_Item1_1_Jiki1_1_Speed = 0
    End Sub

    ''' <summary>
    ''' Spawns items at enemies and steers them toward the player. Each slot has two flags. Active
    ''' means the item is on screen and homing. Active2 tracks collection: 0 for none, 1 for the
    ''' pick-up countdown, and 2 once scored.
    ''' </summary>
    Private Sub MoveItem1_1()

        Dim no0 As Integer
        Dim no1 As Integer

        For no0 = 0 To ch_Teki1_1_MAX
            For no1 = 0 To ch_Item1_1_MAX
                '--- アイテム出現 -------------------------------------------------------
                If m_Item_Level = 5 Then
                    ' Items appear only at item level 5 with m_Itemu_On set, and only on the exact
                    ' tick an enemy's BonBon_Cnt equals 18. On that tick every idle slot of that
                    ' enemy fills at once.
                    If ch_Item1_1_Active(no0, no1) = 0 And ch_Teki1_1_BonBon_Cnt(no0) = 18 Then
                        If m_Itemu_On = 1 Then
                            ch_Item1_1_x(no0, no1) = ch_Teki1_1_Px(no0) + -1
                            ch_Item1_1_y(no0, no1) = ch_Teki1_1_Py(no0) + 7
                            ch_Item1_1_dx(no0, no1) = 0
                            ch_Item1_1_dy(no0, no1) = 0
                            ch_Item1_1_cnt1_1(no0, no1) = 0
                            ch_Item1_1_cn1_1(no0, no1) = 0
                            ch_Item1_1_drt1_1(no0, no1) = 0
                            ' The starting heading of pi points left. Slots above 8 keep it
                            ' through their first 15 ticks, because only slots 0 to 8 get a fan
                            ' heading.
                            ch_Item1_1_dr1_1(no0, no1) = Math.PI
                            ch_Item1_1_acnt(no0, no1) = 0
                            ch_Item1_1_acn(no0, no1) = 0
                            ch_Item1_1_Active2(no0, no1) = 0
                            ch_Item1_1_Active(no0, no1) = 1
                        End If
                    End If
                End If
                '------------------------------------------------------------------------
                If ch_Item1_1_Active(no0, no1) = 1 Then
                    ' drt cycles from 1 up to 121 and back to 0. Ticks 1–15 fan out, ticks 16–120
                    ' home straight at the player, and the cycle then repeats.
                    ch_Item1_1_drt1_1(no0, no1) += 1
                    If ch_Item1_1_drt1_1(no0, no1) >= 1 And ch_Item1_1_drt1_1(no0, no1) <= 15 Then
                        If no0 >= 0 And no0 <= ch_Teki1_1_MAX Then
                            ' Speed is 8 plus the background number, for example 11 pixels per
                            ' tick when m_Back_No is 3.
                            ch_Item1_1_dx(no0, no1) = 8 + m_Back_No
                            ch_Item1_1_dy(no0, no1) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(no0, no1) = 8
                            ch_Item1_1_dy(no0, no1) = 8
                        End If
                        ' Pi plus Atan2 of the item-centre-minus-player vector points from the
                        ' item centre (x + 16, y + 8) toward the player reference point (Px + 25,
                        ' Py + 30). Slots 0 to 8 add a fan offset on top of that aim.
                        If no1 >= 0 And no1 <= 8 Then
                            ' On odd backgrounds the offset is 20 degrees per slot minus 80,
                            ' spanning -80 to +80. Slot 4 gets 0 and heads straight at the player.
                            If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 7 Then
                                ch_Item1_1_dr1_1(no0, no1) = _
                                    20 * no1 * Math.PI / 180 - (80 * Math.PI / 180) + Math.PI + _
                                    Math.Atan2(ch_Item1_1_y(no0, no1) + 8 - (ch_Jiki1_1_Py + 30), _
                                        ch_Item1_1_x(no0, no1) + 16 - (ch_Jiki1_1_Px + 25))
                            End If
                            ' On even backgrounds the offset doubles to 40 degrees per slot minus
                            ' 160, spanning -160 to +160, so the fan is twice as wide.
                            If m_Back_No = 2 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 8 Then
                                ch_Item1_1_dr1_1(no0, no1) = _
                                    40 * no1 * Math.PI / 180 - (160 * Math.PI / 180) + Math.PI + _
                                    Math.Atan2(ch_Item1_1_y(no0, no1) + 8 - (ch_Jiki1_1_Py + 30), _
                                        ch_Item1_1_x(no0, no1) + 16 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If
                    End If
                    If ch_Item1_1_drt1_1(no0, no1) >= 16 And ch_Item1_1_drt1_1(no0, no1) <= 120 Then
                        ' Items of enemies above index 55 move at a flat 8 in this phase.
                        If no0 >= 0 And no0 <= 55 Then
                            ch_Item1_1_dx(no0, no1) = 8 + m_Back_No
                            ch_Item1_1_dy(no0, no1) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(no0, no1) = 8
                            ch_Item1_1_dy(no0, no1) = 8
                        End If
                        ' In this phase every slot re-aims straight at the player each tick, so
                        ' items curve in after the fan spreads them.
                        ch_Item1_1_dr1_1(no0, no1) = _
                            Math.PI + _
                            Math.Atan2(ch_Item1_1_y(no0, no1) + 8 - (ch_Jiki1_1_Py + 30), _
                                ch_Item1_1_x(no0, no1) + 16 - (ch_Jiki1_1_Px + 25))
                    End If
                    If ch_Item1_1_drt1_1(no0, no1) >= 121 Then
                        ch_Item1_1_drt1_1(no0, no1) = 0
                    End If
                    ' Position advances along the heading, scaled separately by the x and y
                    ' speeds.
                    ch_Item1_1_x(no0, no1) += ch_Item1_1_dx(no0, no1) * Math.Cos(ch_Item1_1_dr1_1(no0, no1))
                    ch_Item1_1_y(no0, no1) += ch_Item1_1_dy(no0, no1) * Math.Sin(ch_Item1_1_dr1_1(no0, no1))
                End If

                ' This collection block runs after the homing step above has already moved the
                ' item this tick.
                If ch_Item1_1_Active2(no0, no1) = 1 Then
                    ch_Item1_1_dx(no0, no1) = 0
                    ch_Item1_1_dy(no0, no1) = 0

                    ' The guard stops the counter at 21, so the scoring steps below fire once.
                    ' Over the 20 ticks, cn1_1 rises by 2 for ten ticks and falls by 4 for ten,
                    ' ending 20 below its start.
                    If ch_Item1_1_cnt1_1(no0, no1) >= 0 And ch_Item1_1_cnt1_1(no0, no1) <= 20 Then
                        ch_Item1_1_cnt1_1(no0, no1) += 1
                    End If
                    If ch_Item1_1_cnt1_1(no0, no1) >= 1 And ch_Item1_1_cnt1_1(no0, no1) <= 10 Then
                        ch_Item1_1_cn1_1(no0, no1) += 2
                    End If
                    If ch_Item1_1_cnt1_1(no0, no1) >= 11 And ch_Item1_1_cnt1_1(no0, no1) <= 20 Then
                        ch_Item1_1_cn1_1(no0, no1) -= 4
                    End If
                    ' On the 20th countdown tick the item is parked, marked as scored, and
                    ' rewarded once. The parked position then trips the bounds check below in the
                    ' same tick, which clears Active.
                    If ch_Item1_1_cnt1_1(no0, no1) >= 20 Then
                        ch_Item1_1_cnt1_1(no0, no1) = 21
                        ch_Item1_1_x(no0, no1) = -5550
                        ch_Item1_1_y(no0, no1) = 5550
                        ch_Item1_1_Active2(no0, no1) = 2
                        If m_Jiki_No = 1 Then
                            ' Score grows with enemy index, background and player type. For
                            ' example, enemy 2, background 3 and player 2 give 24 * 3 * 4 * 2 * 3
                            ' = 1728. Background 0 yields no score.
                            m_Score_p1 += 8 * 3 * (no0 + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 2 Then
                            m_Score_p2 += 8 * 3 * (no0 + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 3 Then
                            m_Score_p3 += 8 * 3 * (no0 + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If

                        ' With speed-ups off, the bonus is reset. With them on, it climbs by 1 per
                        ' item collected from enemies 0 to 55 between game times 1000 and 6000,
                        ' capped at 8, 5 or 2 for player types 1, 2 and 3.
                        If m_SpeedUp_On = 0 Then
                            ch_Item1_1_Jiki1_1_Speed = 0
                        End If
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If no0 >= 0 And no0 <= 55 Then
                                    If m_Jiki_No = 1 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 8 Then
                                            ch_Item1_1_Jiki1_1_Speed = 8
                                        End If
                                    End If
                                    If m_Jiki_No = 2 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 5 Then
                                            ch_Item1_1_Jiki1_1_Speed = 5
                                        End If
                                    End If
                                    If m_Jiki_No = 3 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 2 Then
                                            ch_Item1_1_Jiki1_1_Speed = 2
                                        End If
                                    End If
                                End If
                            End If
                        End If
                        ' m_Itemusuu counts every collected item, whether or not a speed bonus was
                        ' given.
                        m_Itemusuu += 1
                    End If
                End If

                ' Hit test of the item centre against the player box from (Px, Py) to (Px + 80, Py
                ' + 50). It runs for every slot each tick and starts the collection countdown.
                If ch_Item1_1_x(no0, no1) + 16 >= ch_Jiki1_1_Px And ch_Item1_1_x(no0, no1) + 16 <= ch_Jiki1_1_Px + 80 _
                    And ch_Item1_1_y(no0, no1) + 8 >= ch_Jiki1_1_Py And ch_Item1_1_y(no0, no1) + 8 <= ch_Jiki1_1_Py + 50 Then
                    ch_Item1_1_Active2(no0, no1) = 1
                End If
                ' Leaving the area frees the slot but keeps Active2 as it was. The next spawn
                ' resets Active2 to 0.
                If ch_Item1_1_x(no0, no1) <= -100 Or ch_Item1_1_x(no0, no1) >= 1380 _
                    Or ch_Item1_1_y(no0, no1) <= -100 Or ch_Item1_1_y(no0, no1) >= 820 Then
                    ch_Item1_1_x(no0, no1) = -5550
                    ch_Item1_1_y(no0, no1) = 5550
                    ch_Item1_1_dx(no0, no1) = 0
                    ch_Item1_1_dy(no0, no1) = 0

                    ch_Item1_1_cnt1_1(no0, no1) = 0
                    ch_Item1_1_cn1_1(no0, no1) = 0
                    ch_Item1_1_acnt(no0, no1) = 0
                    ch_Item1_1_acn(no0, no1) = 0
                    ch_Item1_1_Active(no0, no1) = 0
                End If
            Next no1
        Next no0

    End Sub

    ''' <summary>
    ''' Draws items that are homing or in their pick-up countdown as 32x16 sprites at their top-left
    ''' positions. Drawing happens only on backgrounds 1 to 7, with items enabled and after game
    ''' time 200.
    ''' </summary>
    Private Sub DisplayItem1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            If m_Itemu_On = 1 Then
                If m_GameTime >= 201 Then
                    For no0 = 0 To ch_Teki1_1_MAX
                        For no1 = 0 To ch_Item1_1_MAX
                            If ch_Item1_1_Active(no0, no1) = 1 _
                                Or ch_Item1_1_Active2(no0, no1) = 1 Then
                                If m_Back_No >= 1 Then
                                    With Graphics.FromImage(CanvasWork)
                                        Dim mx As Drawing2D.Matrix = New Drawing2D.Matrix()
                                        ' A zero-degree rotation leaves the matrix as identity, so
                                        ' the item is drawn unrotated.
                                        mx.RotateAt(0, New Point(ch_Item1_1_x(no0, no1) + 16, ch_Item1_1_y(no0, no1) + 8))
                                        .Transform = mx

                                        .DrawImage(PicItem1_1.Image, _
                                            New Rectangle(New Point(ch_Item1_1_x(no0, no1), ch_Item1_1_y(no0, no1)), New Size(32, 16)), _
                                            New Rectangle(New Point(0, 0), New Size(32, 16)), _
                                            GraphicsUnit.Pixel)
                                        mx.Dispose()
                                        .Dispose()
                                    End With
                                End If
                            End If
                        Next no1
                    Next no0
                End If
            End If

        End If
    End Sub

End Class
