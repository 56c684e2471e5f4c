' Handles several groups of enemy projectiles. Each group keeps its state in parallel
' two-dimensional arrays, indexed by enemy number and by one of 20 slots. Init parks every slot at
' (3830, 355) with zero speed and clears each enemy's spawn counter. Set advances that counter,
' and through Set_Put1 and Put it activates slot j when the counter reaches 5 + 5 × j. Move steers
' each active slot by a tick-driven turn schedule, advances it, returns it to the pool once it
' leaves the play area and tests it against the ch_Jiki1_1 hit box. Draw renders active slots
' rotated onto the work bitmap, but only while m_Back_No is 1 to 7 and only for the enemy indices
' the steering code handles.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every active Val3 slot of every enemy by one tick. Steering applies only when
    ''' m_Back_No is 1 to 7 and the enemy index is 28; other active slots keep their current dr.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V1_Val3_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                If ch_Teki1_1_Bw_U_V1_Val3_0_0_active(i, j) = 1 Then
                    ' Outside stages 1 to 7, drt and dr are not touched, so the slot keeps flying
                    ' in a straight line on its last heading.
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i = 28 Then

                            ' drt counts ticks and drives a three-phase turn. Ticks 1–3 pin dr to
                            ' 320°. Ticks 4–17 subtract 10° each (14 × 10° = 140°, leaving 180°).
                            ' Ticks 18–400 subtract 0.4° each (383 × 0.4° = 153.2°, ending near
                            ' 26.8°).
                            ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) += 1
                            If ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) >= 1 And ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j) = 320 * Math.PI / 180 'DrawLeft
                            End If

                            If ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) >= 4 And ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) <= 17 Then
                                ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j) -= 10 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) >= 18 And ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j) -= 0.4 * Math.PI / 180
                            End If
                            ' At 401, drt wraps to 0, so the next tick counts 1 again and dr snaps
                            ' back to 320°, restarting the pattern.
                            If ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) >= 401 Then ch_Teki1_1_Bw_U_V1_Val3_0_0_drt(i, j) = 0
                        End If
                    End If


                    ' dr is in radians. dx scales only the cosine part and dy only the sine part,
                    ' so unequal values stretch the path. With both at 12 and dr at 180°, x drops
                    ' by 12 and y barely changes.
                    ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) += ch_Teki1_1_Bw_U_V1_Val3_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j))
                    ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) += ch_Teki1_1_Bw_U_V1_Val3_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j))


                    ' The retire box reaches to y = -600 but only to x = -60. Leaving it parks the
                    ' slot at the Init position with zero speed and marks it free for Put. The hit
                    ' test below still runs this tick on the parked coordinates.
                    If ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) <= -60 Or
                       ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) >= 1340 Or
                       ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) <= -600 Or
                       ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) = 3830
                        ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) = 355
                        ch_Teki1_1_Bw_U_V1_Val3_0_0_dx(i, j) = 0
                        ch_Teki1_1_Bw_U_V1_Val3_0_0_dy(i, j) = 0
                        ch_Teki1_1_Bw_U_V1_Val3_0_0_active(i, j) = 0
                    End If

                    ' A hit needs x > 0 and the point inside the inclusive box x from Px+30 to
                    ' Px+70 and y from Py+20 to Py+40, a 41 × 21 region. For example, with Px =
                    ' 100 and Py = 200, a point at (150, 230) hits. The test runs only while
                    ' ch_Jiki1_1_Active is 1 or BonBon is still 0, and the projectile stays active
                    ' after setting BonBon.
                    If ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws only enemy 28's active Val3 slots and only in stages 1 to 7. Slots active under any
    ''' other index still move and hit-test but are never shown.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val3_0_0(CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For i As Integer = 28 To 28
                For j As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_U_V1_Val3_0_0_active(i, j) = 1 Then

                        Dim g As System.Drawing.Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is in degrees about the slot's own position: dr converted
                        ' from radians plus 180, rounded to a whole degree by CInt. At dr = 320°
                        ' the angle is 500°, the same as 140°. The 0.4° per-tick turns therefore
                        ' appear as steps of about one degree.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val3_0_0_dr(i, j) * 180 / Math.PI),
                                      New Point(CInt(ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j))))

                        ' A fresh Graphics and Matrix are created for each slot and disposed right
                        ' after its draw, so one slot's transform never carries over to the next.
                        g = System.Drawing.Graphics.FromImage(CanvasWork)

                        'Graphicsオブジェクトの変換行列に設定
                        g.Transform = matrix

                        ' The 50 × 20 source at the image's top-left is placed with its corner
                        ' offset by half its size. This centres it on (x, y), which is also the
                        ' rotation centre.
                        If i = 28 Then g.DrawImage(PicSt3_Sfs1_4_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val3_0_0_x(i, j) - 50 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val3_0_0_y(i, j) - 20 / 2)), New Size(50, 20)), New Rectangle(New Point(0, 0), New Size(50, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Returns every H_A_D slot of every enemy to the parked state: position (3830, 355), zero
    ''' speed, heading, tick, flags and counters, and inactive. It then clears each enemy's spawn
    ''' counter so Set starts its cycle from count 0.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_H_A_D_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) = 355

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(i, j) = 0

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(i, j) = 0

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(i, j) = 0

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(i, j) = 0

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0

                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(i, j) = 0

            Next
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(i) = 0
        Next

    End Sub
    ''' <summary>
    ''' Activates slot (Kazu0, Kazu1) only if it is free, so a repeated call never restarts a
    ''' projectile already in flight.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            'Bring Φ3.141592653589793 'Math.PI

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' The spawn point lies on a circle of radius 330 centred at (Px + 132, Py + 98),
                ' since -75 - 155 + 362 = 132 and -118 + 112 + 104 = 98. Its angle is minus Rtk1_2
                ' degrees, so Rtk1_2 = 90 gives (Px + 132, Py - 232). Outside this branch the
                ' position is left unchanged. For a parked slot that means x = 3830, so the first
                ' Move retires it again.
                If Kazu0 >= 34 And Kazu0 <= 38 Then

                    ' ## 右回転 ###################################################################################################################
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 155 + 362 + (330 * Math.Cos(0 - ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 112 + 104 + (330 * Math.Sin(0 - ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))

                End If

            End If

            ' A speed of 12 on both axes gives 12 units per tick along the heading. dr and drt
            ' start at 0, so Move's first tick sets the launch heading.
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12

            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Staggers the spawns: slot ie1 fires when the enemy's counter equals 5 + 5 × ie1. Slot 0
    ''' fires at count 5, slot 1 at 10 and slot 19 at 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    ''' <summary>
    ''' Each call adds 1 to the enemy's counter and offers the new value to all 20 slots. At most
    ''' one slot can match per call, and counts 101 to 199 spawn nothing.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 >= 34 And Kazu0 <= 38 Then
            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 20 - 1
                Set_Put1_Teki1_1_Bw_H_A_D_V1_Val0_0_0(Kazu0, i)
            Next

            ' The wrap at 200 happens after the slot checks, so one cycle is 200 calls long and
            ' the next call counts 1. A slot still active when its count comes round again is
            ' skipped by Put.
            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) >= 201 - 1 Then ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub
    ''' <summary>
    ''' Uses the same advance, retire and hit-test steps as the Val3 group. For enemies 34 to 38,
    ''' the steering turns dr by adding angle instead of subtracting it.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_H_A_D_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(i, j) = 1 Then

                    ' 敵の向きを求める
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i >= 34 And i <= 38 Then

                            ' Ticks 1–3 set the heading to 40° minus Rtk1_2, re-read on each tick,
                            ' so a changing Rtk1_2 still shifts the launch heading. Ticks 4–17
                            ' then add 140° in total and ticks 18–400 add 153.2°. With Rtk1_2 = 0,
                            ' the heading goes from 40° to 180° at tick 17 and 333.2° at tick 400,
                            ' then wraps back to 40°.
                            ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) += 1
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j) = 40 * Math.PI / 180 - ch_Teki1_1_Rtk1_2(i) * Math.PI / 180
                            End If

                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) <= 17 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j) += 10 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) >= 18 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) >= 401 Then ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_drt(i, j) = 0

                        End If
                    End If

                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) += ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) += ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j))

                    ' Uses the same retire box as the Val3 group. The slot returns to the (3830,
                    ' 355) park and can be spawned again by Put.
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) <= -60 Or
                           ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) >= 1340 Or
                           ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) <= -600 Or
                           ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(i, j) = 0
                    End If

                    ' Uses the same 41 × 21 hit box relative to ch_Jiki1_1_Px and Py. A hit only
                    ' sets BonBon and leaves the projectile flying.
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws only enemies 34 to 38, the same indices that Put places and Move steers.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_H_A_D_V1_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For i As Integer = 34 To 38
                For j As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_active(i, j) = 1 Then

                        Dim g As System.Drawing.Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                                      New Point(CInt(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j))))

                        g = System.Drawing.Graphics.FromImage(CanvasWork)

                        'Graphicsオブジェクトの変換行列に設定
                        g.Transform = matrix

                        If i >= 34 And i <= 38 Then
                            ' The 56 × 22 sprite is centred on (x, y) by offsets of 28 and 11. The
                            ' matrix rotates it by heading plus 180° about that same point.
                            g.DrawImage(PicSt3_J03_Robo01_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_x(i, j) - 28), CInt(ch_Teki1_1_Bw_H_A_D_V1_Val0_0_0_y(i, j) - 22 / 2)), New Size(56, 22)), New Rectangle(New Point(0, 0), New Size(56, 22)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Applies the same reset as the H_A_D group to the M_A_D arrays and per-enemy counters.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_M_A_D_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) = 355

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(i, j) = 0

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(i, j) = 0

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(i, j) = 0

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(i, j) = 0

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0

                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 0

            Next
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(i) = 0
        Next

    End Sub
    ''' <summary>
    ''' Mirrors the H_A_D spawn: the same circle, but the angle uses plus Rtk1_2 instead of minus.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then


            'Bring Φ3.141592653589793 'Math.PI

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' With Rtk1_2 = 90, the slot appears at (Px + 132, Py + 98 + 330) = (Px + 132, Py
                ' + 428), opposite the H_A_D spawn for the same rotation.
                If Kazu0 >= 34 And Kazu0 <= 38 Then

                    ' ## 左回転 ###################################################################################################################
                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 155 + 362 + (330 * Math.Cos(0 + ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 112 + 104 + (330 * Math.Sin(0 + ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))

                End If

            End If

            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12

            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Uses the same 5 + 5 × ie1 stagger as the H_A_D group, checked against the M_A_D counter.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    ''' <summary>
    ''' This counter is separate from the H_A_D one, so both groups cycle independently for the same
    ''' enemy even when Set is called for each.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 >= 34 And Kazu0 <= 38 Then
            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) += 1

            For i As Integer = 0 To 20 - 1
                Set_Put1_Teki1_1_Bw_M_A_D_V1_Val0_0_0(Kazu0, i)
            Next

            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) >= 201 - 1 Then ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_cnt(Kazu0) = 0
        End If

    End Sub
    ''' <summary>
    ''' Uses the same per-tick steps as the H_A_D group for enemies 34 to 38.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_M_A_D_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 1 Then

                    ' 敵の向きを求める
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i >= 34 And i <= 38 Then

                            ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) += 1
                            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                ' The launch heading is 40° plus Rtk1_2, the sign mirrored from
                                ' H_A_D. The later turns still add 10° and then 0.4° per tick, so
                                ' both groups curve in the same direction after launch.
                                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) = 40 * Math.PI / 180 + ch_Teki1_1_Rtk1_2(i) * Math.PI / 180
                            End If

                            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 17 Then
                                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 10 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 18 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) += 0.4 * Math.PI / 180
                            End If
                            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) >= 401 Then ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_drt(i, j) = 0

                        End If
                    End If

                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) += ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j))
                    ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) += ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j))

                    ' Applies the same retire rule. Once parked, the slot is free again, and the
                    ' next matching count in Set can relaunch it.
                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) <= -60 Or
                           ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) >= 1340 Or
                           ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) <= -600 Or
                           ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 0
                    End If

                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Uses the same sprite and 56 × 22 centred placement as the H_A_D draw, limited to enemies 34
    ''' to 38 in stages 1 to 7.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_M_A_D_V1_Val0_0_0(CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For i As Integer = 34 To 38
                For j As Integer = 0 To 20 - 1
                    If ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_active(i, j) = 1 Then

                        Dim g As System.Drawing.Graphics

                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_dr(i, j) * 180 / Math.PI),
                                      New Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j))))

                        g = System.Drawing.Graphics.FromImage(CanvasWork)

                        'Graphicsオブジェクトの変換行列に設定
                        g.Transform = matrix

                        If i >= 34 And i <= 38 Then
                            g.DrawImage(PicSt3_J03_Robo01_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_x(i, j) - 28), CInt(ch_Teki1_1_Bw_M_A_D_V1_Val0_0_0_y(i, j) - 22 / 2)), New Size(56, 22)), New Rectangle(New Point(0, 0), New Size(56, 22)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Parks every D group slot at (3830, 355) with zero speed and state, and clears each enemy's
    ''' counter the same way as the other Init routines.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To 20 - 1

                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(i, j) = 355

                ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(i, j) = 0

                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(i, j) = 0

                ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(i, j) = 0

                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(i, j) = 0

                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0

                ch_Teki1_1_Bw_D_V1_Val0_0_0_active(i, j) = 0

            Next
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(i) = 0
        Next

    End Sub

End Class
