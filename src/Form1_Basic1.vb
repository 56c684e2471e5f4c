' Fires, moves and draws groups of rotating shots released by specific enemy indices while
' m_Back_No is between 1 and 7. Each group keeps its state in parallel arrays indexed by enemy
' number and slot. A Set routine advances a counter for each enemy and, through Set_Put1 and Put,
' releases one slot every five calls, restarting after 200 calls. Move steps each active slot
' along a heading that follows a fixed turn schedule, parks the slot once it leaves a wide box,
' and raises ch_Jiki1_1_BonBon when the shot enters a box around ch_Jiki1_1_Px/Py. Draw paints
' each active slot onto the given bitmap, rotated about its centre to match its heading. The Init
' routines park every slot and clear the counters, and Put fills only a slot whose active flag is
' 0.
Option Strict On
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "コード"

#Region "BackImage"

#End Region

#Region "CharacterImage"
#Region "Teki"
    'Teki1_1


#End Region
#End Region

    '=========================================================================
    'bw_cmnU
    '=========================================================================
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot ie1 fires exactly when the counter equals 5 + 5 × ie1: slot 0 at 5, slot 3 at 20,
        ' slot 19 at 100. With the counter running from 1 to 200, the twenty slots go out during
        ' the first 100 calls and the group then rests for 100 calls.
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    Private Sub SetTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer)
        ' Move steers and Draw renders the same enemy indices (19, 28, 34 to 38, 43 to 45), so
        ' this counter advances only for enemies that have a sprite and a turn schedule.
        If m_Back_No >= 1 And m_Back_No <= 7 _
           And (Kazu0 = 19 Or Kazu0 = 28 Or (Kazu0 >= 34 And Kazu0 <= 38) Or (Kazu0 >= 43 And Kazu0 <= 45)) Then
            ' The counter is incremented before the slots are tested, so a freshly cleared counter
            ' reads 1 on the first call and reaches 5 on the fifth call.
            ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) += 1
            ' Each slot index gives a distinct trigger value, so at most one slot matches on any
            ' one call.
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
            Next ie1
            ' Resetting to 0 means the next call reads 1 again, which makes the firing cycle
            ' exactly 200 calls long.
            If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

#Region "Move"
    ''' <summary>
    ''' Advances every active slot of this group by one frame: it updates the heading, moves the
    ''' shot, retires it once out of bounds, and tests it against the hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V1_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                ' Inactive slots are skipped, so a parked shot keeps its park position until Put
                ' reuses the slot.
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 1 Then
                    ' Outside these conditions the heading is left as it is, but the shot below
                    ' still moves along it.
                    If m_Back_No >= 1 And m_Back_No <= 7 _
                       And (Kazu0 = 19 Or Kazu0 = 28 Or (Kazu0 >= 34 And Kazu0 <= 38) Or (Kazu0 >= 43 And Kazu0 <= 45)) Then
                        ' drt counts frames since Put set it to 0, so the first Move call after
                        ' spawning makes it 1.
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) += 1
                        ' 8π/4.5 rad is 320°. This runs before the position update, so the heading
                        ' of 0 that Put stores is never used for a step.
                        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) <= 3 Then _
                          ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) = 8 * Math.PI / 4.5 '320
                        ' Fourteen ticks (4 to 17) of 10° each take the heading from 320° down to
                        ' 180° by tick 17.
                        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) <= 17 Then _
                          ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) -= Math.PI / 18 '10
                        ' From tick 18 to 400 the heading drifts by only 0.4° a tick, 383 × 0.4 =
                        ' 153.2° in total, so the path becomes a slow wide curve.
                        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) >= 18 And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) <= 400 Then _
                          ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) -= Math.PI / 450 '0.4
                        ' At 401 the tick count restarts, so on the next frame the heading snaps
                        ' back to 320° and the turn sequence repeats.
                        If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) >= 401 Then _
                          ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, ie1) = 0
                    End If

                    ' x steps by dx·cos and y by dy·sin of the heading. At 320° with speed 12,
                    ' that is about +9.2 in x and −7.7 in y per frame, so the shot moves right and
                    ' up on the bitmap. At 180° it moves 12 straight left.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, ie1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1))
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, ie1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1))
                    ' The bounds extend well beyond the drawn area on every side. Crossing any one
                    ' edge ends the shot.
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) >= 1320 Then
                        ' These park values match the Init values, so a retired slot looks the
                        ' same as a never-used one when Put next fills it.
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) = 383 * 10
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) = 355
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 0
                    End If

                    ' The hit test is skipped while x is 0 or negative.
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) > 0 Then '爆弾を持っていないとき　爆弾を持っているとき
                        ' The test runs while ch_Jiki1_1_Active is 1, or otherwise only while
                        ' ch_Jiki1_1_BonBon is still 0. Nothing in this routine clears the flag.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '爆弾がないとき
                            ' Hit box with inclusive edges: x from Px+30 to Px+70, and y from
                            ' Py+20 to Py+40. For example, with Px = 100 and Py = 200, a shot at
                            ' (150, 230) hits and a shot at (150, 241) misses.
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) <= ch_Jiki1_1_Px + 30 + 40 Then
                                If ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) >= ch_Jiki1_1_Py + 15 + 5 Then
                                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) <= ch_Jiki1_1_Py + 35 + 5 Then
                                        ' A hit only raises the flag. The shot stays active and
                                        ' keeps flying.
                                        ch_Jiki1_1_BonBon = 1
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            Next ie1
        Next Kazu0
    End Sub
#End Region

#Region "Draw"
    Private Sub DrawTeki1_1_Bw_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        ' Outside this range nothing is drawn, although Move still advances any active shots.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu0 As Integer = 19 To 19
                For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 1 Then
                        ' Each shot gets its own matrix, so one shot's rotation does not carry
                        ' over to the next.
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        ' RotateAt takes degrees: the heading is converted from radians, 180 is
                        ' added, and CInt rounds the result to a whole degree. For example, a
                        ' heading of 320° gives 500, which is the same turn as 140°. The pivot is
                        ' the shot position rounded to pixels, and that is also the centre of the
                        ' destination rectangle, so the sprite spins in place.
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1))))
                        ' A fresh Graphics per shot carries that shot's transform alone. It is
                        ' disposed right after drawing, together with the matrix.
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If Kazu0 = 19 Then
                            ' The destination is 54×16 and is shifted back by half of that (27, 8)
                            ' to centre it on the shot. The source is the same size at the origin
                            ' in pixel units, so the image is drawn without scaling.
                            g.DrawImage(PicSt3_Sfs0_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) - 27), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) - 8)), New Size(54, 16)), New Rectangle(New Point(0, 0), New Size(54, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next ie1
            Next Kazu0

            ' The groups are drawn in the order 19, 28, 34 to 38, then 43 to 45, so later groups
            ' paint over earlier ones where they overlap.
            For Kazu0 As Integer = 28 To 28
                For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If Kazu0 = 28 Then
                            ' Width here is 56, half of which is the -28 offset.
                            g.DrawImage(PicSt3_Sfs1_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) - 28), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) - 10)), New Size(56, 20)), New Rectangle(New Point(0, 0), New Size(56, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next ie1
            Next Kazu0

            ' All five enemies from 34 to 38 share one sprite.
            For Kazu0 As Integer = 34 To 38
                For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If Kazu0 >= 34 And Kazu0 <= 38 Then
                            ' The 52×18 sprite is centred by shifting it back by 26 and 9.
                            g.DrawImage(PicSt3_S03_Robo0_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) - 26), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) - 9)), New Size(52, 18)), New Rectangle(New Point(0, 0), New Size(52, 18)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next ie1
            Next Kazu0

            ' Enemies 43 to 45 share the last sprite of this group.
            For Kazu0 As Integer = 43 To 45
                For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, ie1) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, ie1) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If Kazu0 >= 43 And Kazu0 <= 45 Then
                            ' The 54×20 sprite is centred by shifting it back by 27 and 10.
                            g.DrawImage(PicSt3_Sfs2_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, ie1) - 27), CInt(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, ie1) - 10)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next ie1
            Next Kazu0

        End If
    End Sub
#End Region

    '=========================================================================
    'bw_cmnU
    '=========================================================================
    Private Sub InitTeki1_1_Bw_U_V1_Val2_0_0()
        ' Every slot of every enemy is parked at (3830, 355), has its speed, heading and tick
        ' fields set to zero, and is made inactive, whether or not that enemy ever fires this
        ' group.
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX
                ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) = 383 * 10
                ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) = 355
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, ie1) = 0
            Next ie1
            ' Clearing the counter means the next Set call begins a cycle at count 1.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub
    Private Sub PutTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still in flight when its count comes round is left alone for that cycle.
        If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The single-line If covers both statements after the colon. Worked out, the spawn
            ' point is x = Px + 383, y = Py - 239.
            If m_Back_No >= 1 And m_Back_No <= 7 Then If Kazu0 = 28 Then _
                                                        ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 28 + 17 + 13 + 440 _
                                                        : ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 - 110 + 23
            ' Speed 12 on both axes.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12 + 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
            ' Heading and tick start at 0. On the first tick, Move replaces the heading with 320°
            ' before the shot moves.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Once active, the slot is picked up by Move and Draw.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Same timing as the first group: slots 0 to 19 fire at counts 5, 10, …, 100 of a 200-call
        ' cycle.
        If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_U_V1_Val2_0_0(Kazu0, ie1)
        End If
    End Sub
    Private Sub SetTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer)
        ' Only enemy 28 fires this group, using its own counter, separate from the first group's.
        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = 28 Then
            ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(Kazu0, ie1)
            Next ie1
            ' Wraps after 200 calls, exactly as in the first group.
            If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

#Region "Move"
    ''' <summary>
    ''' Same frame step as the first group, but the turn schedule is applied only to enemy 28.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V1_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX
                If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, ie1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' The turn schedule is the same as in the first group: 320° for ticks 1 to
                        ' 3, then 10° turns down to 180°.
                        If Kazu0 = 28 Then
                            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) += 1
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) >= 1 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) <= 3 Then _
                              ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1) = 8 * Math.PI / 4.5 '320
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) >= 4 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) <= 17 Then _
                              ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1) -= Math.PI / 18 '10
                            ' Same turn as the first pattern: the slow drift runs to tick 400,
                            ' 383 × 0.4 = 153.2°, and then the heading resets to 320°.
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) >= 18 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) <= 400 Then _
                              ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1) -= Math.PI / 450 '0.4
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) >= 401 Then _
                              ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, ie1) = 0
                        End If
                    End If

                    ' The motion, bounds and parking match the first group, so both groups retire
                    ' shots at the same edges.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, ie1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1))
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, ie1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1))
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) >= 1320 Then
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) = 383 * 10
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) = 355
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, ie1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, ie1) = 0
                    End If

                    ' This group raises the same ch_Jiki1_1_BonBon flag using the same hit box, so
                    ' either group can set it.
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) > 0 Then '爆弾を持っていないとき　爆弾を持っているとき
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then '爆弾がないとき
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) <= ch_Jiki1_1_Px + 30 + 40 Then
                                If ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) >= ch_Jiki1_1_Py + 15 + 5 Then
                                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) <= ch_Jiki1_1_Py + 35 + 5 Then
                                        ch_Jiki1_1_BonBon = 1
                                    End If
                                End If
                            End If
                        End If
                    End If

                End If
            Next ie1
        Next Kazu0
    End Sub
#End Region

#Region "Draw"
    ''' <summary>
    ''' Draws only enemy 28's shots of this group, using their own sprite.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu0 As Integer = 28 To 28
                For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, ie1) = 1 Then
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, ie1) * 180 / Math.PI), New System.Drawing.Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1))))
                        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = mtx
                        If Kazu0 = 28 Then
                            ' The 62×20 sprite is centred by shifting it back by 31 and 10.
                            g.DrawImage(PicSt3_Sfs1_6_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, ie1) - 31), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, ie1) - 10)), New Size(62, 20)), New Rectangle(New Point(0, 0), New Size(62, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next ie1
            Next Kazu0

        End If
    End Sub
#End Region

    '=========================================================================
    'bw_cmnU
    '=========================================================================
    Private Sub InitTeki1_1_Bw_U_V1_Val3_0_0()
        ' Parks and clears the third group exactly as the second group's Init does, including the
        ' per-enemy counter.
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val3_0_0_MAX
                ch_Teki1_1_Bw_U_V1_Val3_0_0_x(Kazu0, ie1) = 383 * 10
                ch_Teki1_1_Bw_U_V1_Val3_0_0_y(Kazu0, ie1) = 355
                ch_Teki1_1_Bw_U_V1_Val3_0_0_dx(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_dy(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_acnt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_stf(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon_cnt(Kazu0, ie1) = 0
                ch_Teki1_1_Bw_U_V1_Val3_0_0_active(Kazu0, ie1) = 0
            Next ie1
            ' The counter restarts from 0 so that the first Set call reads 1.
            ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub
    Private Sub PutTeki1_1_Bw_U_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' As in the other groups, an occupied slot is skipped rather than restarted.
        If ch_Teki1_1_Bw_U_V1_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The spawn point works out to x = Px - 113 and y = Py - 144, the y part including -56
            ' and +23. It is set only for
            ' enemy 28 on stages 1 to 7.
            If m_Back_No >= 1 And m_Back_No <= 7 Then If Kazu0 = 28 Then _
                                                        ch_Teki1_1_Bw_U_V1_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 133 + 13 + 200 _
                                                        : ch_Teki1_1_Bw_U_V1_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 - 56 + 23
            ' Speed 12 on both axes.
            ch_Teki1_1_Bw_U_V1_Val3_0_0_dx(Kazu0, Kazu1) = 12 + 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_dy(Kazu0, Kazu1) = 12
            ' The zero heading is overwritten on the shot's first moving tick, as in the other
            ' groups.
            ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Same 5-call spacing as the other groups. Enemy 28 keeps separate counters and arrays for
        ' the second and third groups, so shots of both can be in flight at once.
        If ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_U_V1_Val3_0_0(Kazu0, ie1)
        End If
    End Sub
    Private Sub SetTeki1_1_Bw_U_V1_Val3_0_0(ByVal Kazu0 As Integer)
        ' Only enemy 28 fires this group, and only while m_Back_No is between 1 and 7.
        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = 28 Then
            ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put1_Teki1_1_Bw_U_V1_Val3_0_0(Kazu0, ie1)
            Next ie1
            ' Wraps after 200 calls, matching the other two groups.
            If ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_U_V1_Val3_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub

#End Region

End Class
