' Runs three pools of enemy bullets for the Teki1_1 enemies. Each pool is a set of parallel 2-D
' arrays indexed by enemy number and slot, holding position, speed, heading, a tick counter and
' flags, plus one spawn counter per enemy. Init parks every slot off-screen and inactive. Set
' advances an enemy's counter and, through SetPtn5 and Put, activates slots on a fixed schedule at
' points relative to that enemy's Px/Py. Move steers, advances, recycles and hit-tests active
' slots, and Draw renders them rotated onto a bitmap. Behaviour past Init is gated on m_Back_No
' being 1 to 7, and the Val3 pool is only initialised.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Drawing2D
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "Teki1_1"
#Region "  D <Val1> 0:0"
    ''' <summary>
    ''' Resets the Val1 pool for every enemy index and slot. Slots go back to the parked point
    ''' (3830, 355) with zero speed and heading and active = 0, so Move and Draw skip them until Put
    ''' reuses them.
    ''' </summary>
    Private Sub InitTeki1_1_D_V1_Val1_0_0()
        Dim Kazu_0, Kazu_1 As Integer

        For Kazu_0 = 0 To ch_Teki1_1_MAX
            For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val1_0_0_MAX
                ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) = 3830
                ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) = 355
                ch_Teki1_1_D_V1_Val1_0_0_dx(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_dy(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) = 0.0
                ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_acnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_stf(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_bonbon(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_bonbon_cnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 0
            Next
            ' The spawn counter is per enemy, not per slot, so it is cleared once after that
            ' enemy's slots.
            ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu_0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Activates one slot for enemy Kazu0. It sets a spawn point relative to the enemy, a speed of
    ''' 10, a heading of PI and active = 1. It does nothing if the slot is still flying, so a slot
    ''' whose turn comes while active is skipped for that cycle.
    ''' </summary>
    Private Sub PutTeki1_1_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No >= 1 And m_Back_No <= 7) Then
                If (Kazu0 = 20 Or Kazu0 = 21) Then
                    ' Constants reduce to Px + 52 and Py + 76 - 4*Rt1_4 + 4*Rt1_5. With Px = 100,
                    ' Py = 200, Rt1_4 = 1 and Rt1_5 = 0, the spawn point is (152, 272).
                    ch_Teki1_1_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 41 + 26
                    ch_Teki1_1_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) + 115
                End If
                If (Kazu0 = 28) Then
                    ' Constants reduce to Px + 72 + 5*Rt1_2 and Py - 111 + 25*Rt1_3, so each unit
                    ' of Rt1_3 moves the spawn 25 pixels further down.
                    ch_Teki1_1_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 196 - 50 + 5 * ch_Teki1_1_Rt1_2(Kazu0) + 41
                    ch_Teki1_1_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 250 + 25 * ch_Teki1_1_Rt1_3(Kazu0) + 230
                End If
                If (Kazu0 >= 43 And Kazu0 <= 45) Then
                    ' Constants reduce to Px - 41 and Py + 83. An enemy index outside 20, 21, 28
                    ' and 43 to 45 gets no position here and keeps the parked x of 3830, so the
                    ' next Move sees x >= 1410 and deactivates it at once.
                    ch_Teki1_1_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 4
                    ch_Teki1_1_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 198
                End If
            End If

            ' Speed and heading are only set for slots 0 to 19, which are the slots SetPtn5
            ' addresses. With dr = PI, Move gives x a step of 10*Cos(PI) = -10 and y almost none,
            ' so a new bullet starts travelling toward smaller x.
            If ((Kazu1 >= 0 And Kazu1 <= 19)) Then
                ch_Teki1_1_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If ((Kazu1 >= 0 And Kazu1 <= 19)) Then
                ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = PI
            End If
            ' drt restarts at 0 so Move's heading schedule begins from tick 1 for this slot.
            ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Places slot i when the enemy's counter equals 4*i. For example, slot 3 is placed at count
    ''' 12.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu0) = i + i * 3) Then
            PutTeki1_1_D_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Places slot i when the enemy's counter equals 5*i. For example, slot 7 is placed at count
    ''' 35.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_D_V1_Val1_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Advances enemy Kazu0's spawn counter by one and tries every slot 0 to 19 against it. The
    ''' result is a staggered stream of bullets, one every five calls.
    ''' </summary>
    Private Sub SetTeki1_1_D_V1_Val1_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            ' The increment comes before the checks, so after Init or a wrap the first value
            ' tested is 1. Placements then happen at counts 5, 10, …, 95 for slots 1 to 19.
            ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu0) += 1
            'Short-cut Pattern
            If (Kazu0 = 20 Or Kazu0 = 21 Or Kazu0 = 28 Or (Kazu0 >= 43 And Kazu0 <= 45)) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_D_V1_Val1_0_0(Kazu0, i)
                Next
                ' 4*19 + 19 = 95, which equals slot 19's count. Slot 19 is tested in the loop
                ' above before the counter wraps to 0, so the last slot still fires in each cycle.
                If (ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu0) >= 4 * 19 + 19) Then
                    ch_Teki1_1_D_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Updates every active Val1 slot of every enemy. Each slot gets a heading from its own tick
    ''' counter drt, moves by (dx*Cos(dr), dy*Sin(dr)), is recycled once outside the bounds, and
    ''' sets the player's BonBon flag if it lands in the player's hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V1_Val1_0_0()
        Dim Kazu_0, Kazu_1 As Integer
        For Kazu_0 = 0 To ch_Teki1_1_MAX
            For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val1_0_0_MAX
                If (ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 1) Then
                    If (m_Back_No >= 1 And m_Back_No <= 7) Then
                        If (Kazu_0 = 20 Or Kazu_0 = 21) Then
                            ' drt counts ticks for every slot of these enemies, but only slots 0
                            ' to 19 follow the heading schedule below.
                            ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) += 1
                            If (Kazu_1 >= 0 And Kazu_1 <= 19) Then
                                ' Ticks 1 to 3 hold dr at 2.2689… Ticks 4 to 13 add ten steps of
                                ' 0.08726…, which gives 2.2689 + 0.8727 ≈ 3.1416, so at tick 14
                                ' the fixed PI follows on with no jump.
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 1 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 3 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) = 2.268928027592628682576719645543
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 4 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 13 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) += 0.0872664625997164788461845384244
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 14 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 400 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) = PI
                                ' At tick 401 drt goes back to 3, so the next tick is 4. The
                                ' ten-step ramp then runs again from the current heading of PI,
                                ' and dr snaps back to PI at tick 14.
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 401 Then ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) = 3
                            End If
                        End If
                        If (Kazu_0 = 28) Then
                            ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) += 1
                            If (Kazu_1 >= 0 And Kazu_1 <= 19) Then
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 1 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 3 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) = PI
                                ' From a start of PI, dr grows by 0.017453… per tick on ticks 4 to
                                ' 400. After 180 ticks (tick 183) it reaches PI + 180*0.017453 ≈
                                ' 2*PI. A heading just above PI makes Sin negative, so y falls
                                ' while the bullet curves round.
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 4 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 400 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) += 0.01745329251994329576923690768489
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 401 Then ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) = 3
                            End If
                        End If
                        'Short-cut Pattern
                        If (Kazu_0 >= 43 And Kazu_0 <= 45) Then
                            ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) += 1
                            If (Kazu_1 >= 0 And Kazu_1 <= 19) Then
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 1 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 3 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) = PI
                                ' Mirror of enemy 28: dr shrinks from PI, so Sin turns positive
                                ' and y grows as the bullet curves the other way.
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 4 And ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) <= 400 Then ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) -= 0.01745329251994329576923690768489
                                If ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) >= 401 Then ch_Teki1_1_D_V1_Val1_0_0_drt(Kazu_0, Kazu_1) = 3
                            End If
                        End If
                    End If

                    '移動
                    ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) += ch_Teki1_1_D_V1_Val1_0_0_dx(Kazu_0, Kazu_1) * Cos(ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1))
                    ' Cos and Sin of dr split a fixed speed into x and y steps. With dx = dy = 10
                    ' and dr = PI, the step is (-10, ≈0).
                    ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) += ch_Teki1_1_D_V1_Val1_0_0_dy(Kazu_0, Kazu_1) * Sin(ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1))
                    ' Outside x -130 to 1410 or y -60 to 780, the slot is parked and deactivated,
                    ' which frees it for Put's next placement.
                    If ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) <= -130 Or ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) >= 1410 Or ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) <= -60 Or ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) >= 780 Then
                        ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) = 3830
                        ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) = 355
                        ch_Teki1_1_D_V1_Val1_0_0_dx(Kazu_0, Kazu_1) = 0
                        ch_Teki1_1_D_V1_Val1_0_0_dy(Kazu_0, Kazu_1) = 0
                        ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 0
                    End If

                    '爆弾に当たると自機が爆発する
                    If ((ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) > 0)) Then
                        ' The hit test runs in the same pass, after the bounds check.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The player's hit box is x in [Px+20, Px+50] and y in [Py+30, Py+70].
                            ' For example, with the player at (400, 300), a bullet at (430, 350)
                            ' sets the flag.
                            If ((ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) <= ch_Jiki1_1_Px + 50)) Then
                                If ((ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) <= ch_Jiki1_1_Py + 70)) Then
                                    ' The bullet stays active after a hit, so on later ticks it
                                    ' can keep setting the flag while it remains inside the box.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws the active Val1 slots onto CanvasWork, using one sprite per enemy group: 20 to 21, 28,
    ''' and 43 to 45. Active slots of any other enemy index are moved but never drawn.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu_0, Kazu_1 As Integer
        Dim g As Graphics
        Dim m As Matrix

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For Kazu_0 = 20 To 21
                For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val1_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 1) Then
                        m = New Matrix
                        ' The angle is 180 + dr in degrees, rounded by CInt. dr = PI gives 360,
                        ' which leaves the sprite unrotated. Rotating about the bullet's own (x,
                        ' y) turns the sprite in place.
                        m.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) * 180 / PI), New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1)), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1))))
                        ' A new Graphics and Matrix are made per bullet and disposed right after,
                        ' so each sprite's transform never carries over to the next.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' The destination rectangle starts half its size before (x, y): 44x16
                        ' offset by 22 and 8. This centres the sprite on the rotation point. The
                        ' source rectangle is the same size, so the image is not scaled.
                        g.DrawImage(PicSt3_Sfs0_0_Op0_0_Val02.Image, _
                                    New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) - 22), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) - 8)), New Size(44, 16)), _
                                    New Rectangle(New Point(0, 0), New Size(44, 16)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            For Kazu_0 = 28 To 28
                For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val1_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 1) Then
                        m = New Matrix
                        m.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) * 180 / PI), New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1)), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt3_Sfs1_1_Val02.Image, _
                                    New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) - 28), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) - 11)), New Size(56, 22)), _
                                    New Rectangle(New Point(0, 0), New Size(56, 22)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            'Short-cut Pattern
            For Kazu_0 = 43 To 45
                For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val1_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val1_0_0_active(Kazu_0, Kazu_1) = 1) Then
                        m = New Matrix
                        m.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val1_0_0_dr(Kazu_0, Kazu_1) * 180 / PI), New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1)), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' 29*2 by 9*2 gives 58x18, offset by half (29, 9) so the sprite is centred
                        ' on the bullet.
                        g.DrawImage(PicSt3_Sfs2_0_Val02.Image, _
                                    New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val1_0_0_x(Kazu_0, Kazu_1) - 29), CInt(ch_Teki1_1_D_V1_Val1_0_0_y(Kazu_0, Kazu_1) - 9)), New Size(29 * 2, 9 * 2)), _
                                    New Rectangle(New Point(0, 0), New Size(29 * 2, 9 * 2)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "  D <Val2> 0:0"
    ''' <summary>
    ''' Resets the Val2 pool the same way as Val1: parked at (3830, 355), zero speed, inactive, and
    ''' spawn counters at 0.
    ''' </summary>
    Private Sub InitTeki1_1_D_V1_Val2_0_0()
        Dim Kazu_0, Kazu_1 As Integer

        For Kazu_0 = 0 To ch_Teki1_1_MAX
            For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val2_0_0_MAX
                ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) = 3830
                ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) = 355
                ch_Teki1_1_D_V1_Val2_0_0_dx(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_dy(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) = 0.0
                ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_acnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_stf(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_bonbon(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_bonbon_cnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val2_0_0_active(Kazu_0, Kazu_1) = 0
            Next
            ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu_0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Same activation rules as the Val1 Put, but spawn points are set only for enemy 28 and
    ''' enemies 43 to 45. Any other index keeps the parked x and is recycled on the next Move.
    ''' </summary>
    Private Sub PutTeki1_1_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 0) Then
            If (m_Back_No >= 1 And m_Back_No <= 7) Then
                If (Kazu0 = 28) Then
                    ch_Teki1_1_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 50 + 5 * ch_Teki1_1_Rt1_2(Kazu0) + 50
                    ' The constants sum to Py - 42, plus 12 per unit of Rt1_3.
                    ch_Teki1_1_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 120 + 12 * ch_Teki1_1_Rt1_3(Kazu0) + 143
                End If
                If (Kazu0 >= 43 And Kazu0 <= 45) Then
                    ' Constants reduce to Px - 9 and Py + 140.
                    ch_Teki1_1_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 36
                    ch_Teki1_1_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 255
                End If
            End If

            If ((Kazu1 >= 0 And Kazu1 <= 19)) Then
                ch_Teki1_1_D_V1_Val2_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_D_V1_Val2_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If ((Kazu1 >= 0 And Kazu1 <= 19)) Then
                ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu0, Kazu1) = PI
            End If
            ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu0) = i + i * 3) Then
            PutTeki1_1_D_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetPtn5Teki1_1_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If (ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu0) = 5 * i) Then
            PutTeki1_1_D_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Same five-call schedule as the Val1 Set, limited to enemy 28 and enemies 43 to 45. Slots 1
    ''' to 19 fire at counts 5 to 95, then the counter wraps to 0.
    ''' </summary>
    Private Sub SetTeki1_1_D_V1_Val2_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu0) += 1
            'Short-cut Pattern
            If (Kazu0 = 28 Or (Kazu0 >= 43 And Kazu0 <= 45)) Then
                For i = 0 To 19
                    SetPtn5Teki1_1_D_V1_Val2_0_0(Kazu0, i)
                Next
                If (ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu0) >= 4 * 19 + 19) Then
                    ch_Teki1_1_D_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves, recycles and hit-tests the Val2 pool with the same bounds and the same player box as
    ''' the Val1 Move. Here enemies 28 and 43 to 45 share one heading schedule.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V1_Val2_0_0()
        Dim Kazu_0, Kazu_1 As Integer
        For Kazu_0 = 0 To ch_Teki1_1_MAX
            For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val2_0_0_MAX
                If (ch_Teki1_1_D_V1_Val2_0_0_active(Kazu_0, Kazu_1) = 1) Then
                    If (m_Back_No >= 1 And m_Back_No <= 7) Then
                        'Short-cut Pattern
                        If (Kazu_0 = 28 Or (Kazu_0 >= 43 And Kazu_0 <= 45)) Then
                            ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) += 1
                            If (Kazu_1 >= 0 And Kazu_1 <= 19) Then
                                ' Ticks 1 to 3 hold 2.2689… and ticks 4 to 13 add ten steps of
                                ' 0.08726…, which brings dr to about PI by tick 14. PI then holds
                                ' until tick 400, and at tick 401 drt is reset to 3 so the ramp
                                ' repeats.
                                If ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) >= 1 And ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) <= 3 Then ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) = 2.268928027592628682576719645543
                                If ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) >= 4 And ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) <= 13 Then ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) += 0.0872664625997164788461845384244
                                If ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) >= 14 And ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) <= 400 Then ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) = PI
                                If ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) >= 401 Then ch_Teki1_1_D_V1_Val2_0_0_drt(Kazu_0, Kazu_1) = 3
                            End If
                        End If
                    End If

                    '移動
                    ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) += ch_Teki1_1_D_V1_Val2_0_0_dx(Kazu_0, Kazu_1) * Cos(ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1))
                    ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) += ch_Teki1_1_D_V1_Val2_0_0_dy(Kazu_0, Kazu_1) * Sin(ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1))
                    ' Leaving the bounds parks the slot at (3830, 355) with zero speed and active
                    ' = 0.
                    If ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) <= -130 Or ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) >= 1410 Or ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) <= -60 Or ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) >= 780 Then
                        ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) = 3830
                        ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) = 355
                        ch_Teki1_1_D_V1_Val2_0_0_dx(Kazu_0, Kazu_1) = 0
                        ch_Teki1_1_D_V1_Val2_0_0_dy(Kazu_0, Kazu_1) = 0
                        ch_Teki1_1_D_V1_Val2_0_0_active(Kazu_0, Kazu_1) = 0
                    End If

                    '爆弾に当たると自機が爆発する
                    If ((ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) > 0)) Then
                        ' The player flag rule matches the Val1 pool, so bullets from either pool
                        ' set the same ch_Jiki1_1_BonBon.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If ((ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) <= ch_Jiki1_1_Px + 50)) Then
                                If ((ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) <= ch_Jiki1_1_Py + 70)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Draws the active Val2 slots: enemy 28 with a 56x22 sprite and enemies 43 to 45 with a 46x20
    ''' sprite. Each sprite is centred on the bullet and rotated by 180 + dr in degrees.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu_0, Kazu_1 As Integer
        Dim g As Graphics
        Dim m As Matrix

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For Kazu_0 = 28 To 28
                For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val2_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val2_0_0_active(Kazu_0, Kazu_1) = 1) Then
                        m = New Matrix
                        m.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) * 180 / PI), New Point(CInt(ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1)), CInt(ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        g.DrawImage(PicSt3_Sfs1_0_Val04.Image, _
                                    New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) - 28), CInt(ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) - 11)), New Size(56, 22)), _
                                    New Rectangle(New Point(0, 0), New Size(56, 22)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next

            'Short-cut Pattern
            For Kazu_0 = 43 To 45
                For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val2_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val2_0_0_active(Kazu_0, Kazu_1) = 1) Then
                        m = New Matrix
                        m.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val2_0_0_dr(Kazu_0, Kazu_1) * 180 / PI), New Point(CInt(ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1)), CInt(ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m
                        ' 23*2 by 10*2 gives 46x20, offset by half (23, 10) so the pivot sits at
                        ' the sprite's centre.
                        g.DrawImage(PicSt3_Sfs2_0_Val01.Image, _
                                    New Rectangle(New Point(CInt(ch_Teki1_1_D_V1_Val2_0_0_x(Kazu_0, Kazu_1) - 23), CInt(ch_Teki1_1_D_V1_Val2_0_0_y(Kazu_0, Kazu_1) - 10)), New Size(23 * 2, 10 * 2)), _
                                    New Rectangle(New Point(0, 0), New Size(23 * 2, 10 * 2)), _
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        m.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
#End Region
#Region "  D <Val3> 0:0"
    ''' <summary>
    ''' Resets the Val3 pool to the parked, inactive state, and each enemy's Val3 spawn counter to
    ''' 0.
    ''' </summary>
    Private Sub InitTeki1_1_D_V1_Val3_0_0()
        Dim Kazu_0, Kazu_1 As Integer

        For Kazu_0 = 0 To ch_Teki1_1_MAX
            For Kazu_1 = 0 To ch_Teki1_1_D_V1_Val3_0_0_MAX
                ch_Teki1_1_D_V1_Val3_0_0_x(Kazu_0, Kazu_1) = 3830
                ch_Teki1_1_D_V1_Val3_0_0_y(Kazu_0, Kazu_1) = 355
                ch_Teki1_1_D_V1_Val3_0_0_dx(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_dy(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_dr(Kazu_0, Kazu_1) = 0.0
                ch_Teki1_1_D_V1_Val3_0_0_drt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_acnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_stf(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_bonbon(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_bonbon_cnt(Kazu_0, Kazu_1) = 0
                ch_Teki1_1_D_V1_Val3_0_0_active(Kazu_0, Kazu_1) = 0
            Next
            ' Cleared once per enemy, after that enemy's slots, as in the other pools.
            ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu_0) = 0
        Next
    End Sub
#End Region
#End Region
End Class
