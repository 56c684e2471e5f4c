' Moves a pool of objects whose state lives in parallel arrays indexed by slot number, from 0 to
' ch_Teki1_1_MAX. InitTeki1_1 clears every slot, PutTeki1_1p claims one free slot at a start point
' with two step lengths, and MoveTeki1_1 advances one active slot by one tick. Each tick runs a
' few wrapping tick counters, swings a heading angle through a fixed script chosen by slot number,
' steps the position along that heading, frees the slot once it leaves a bounding box, and sets
' hit flags when it overlaps the box at ch_Jiki1_1_Px/Py. Put must come before Move, because Move
' does nothing for a slot whose Active flag is not 1; the form-level values D2_1D, m_Back_No and
' m_GameTime pick which parts of Move run.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub InitTeki1_1()
        ' The loop bound is inclusive, so each array needs ch_Teki1_1_MAX + 1 elements, and the
        ' MAX slot is a real slot that the first movement group names on its own.
        For a As Integer = 0 To ch_Teki1_1_MAX
            '初期位置
            ch_Teki1_1_Px(a) = 5550
            ch_Teki1_1_Py(a) = 345
            ch_Teki1_1_Dx(a) = 0
            ch_Teki1_1_Dy(a) = 0
            ch_Teki1_1_BonBon(a) = 0
            ch_Teki1_1_BonBon_Cnt(a) = 0
            ' Active = 0 is what PutTeki1_1p checks for, so after this loop every slot can be
            ' claimed.
            ch_Teki1_1_Active(a) = 0
            ch_Teki1_1_Mrt1_1(a) = 0
            ch_Teki1_1_Mr1_1(a) = 0
            ch_Teki1_1_Drt1_1(a) = 0
            ch_Teki1_1_Dr1_1(a) = 0
            ch_Teki1_1_Drt1_1(a) = 0
            ch_Teki1_1_Dr1_1(a) = 0
            ch_Teki1_1_Rt1_1(a) = 0
            ch_Teki1_1_Rot1_1(a) = 0
            ch_Teki1_1_Rt1_2(a) = 0
            ch_Teki1_1_Rot1_2(a) = 0
            ch_Teki1_1_Rt1_3(a) = 0
            ch_Teki1_1_Rot1_3(a) = 0
            ch_Teki1_1_Rt1_4(a) = 0
            ch_Teki1_1_Rt1_5(a) = 0
            ch_Teki1_1_Rt1_6(a) = 0
            ch_Teki1_1_Rt1_7(a) = 0
            ch_Teki1_1_Rt1_8(a) = 0
            ch_Teki1_1_Rt1_9(a) = 0
            ch_Teki1_1_Rt1_10(a) = 0
            ch_Teki1_1_Rt1_11(a) = 0
            ch_Teki1_1_Rt1_12(a) = 0
            ch_Teki1_1_Rt1_13(a) = 0
            ch_Teki1_1_Rt1_14(a) = 0
            ch_Teki1_1_Rt1_15(a) = 0
            ch_Teki1_1_Rt1_16(a) = 0
            ch_Teki1_1_Rt1_17(a) = 0
            ch_Teki1_1_Rt1_18(a) = 0
            ch_Teki1_1_Rtk1_1(a) = 0
            ch_Teki1_1_Rtk1_2(a) = 0
            ch_Teki1_1_Rtk1_3(a) = 0
            ch_Teki1_1_Rtk1_4(a) = 0
            ch_Teki1_1_Rtk1_5(a) = 0
            ch_Teki1_1_Rtk1_6(a) = 0
            ch_Teki1_1_Rtk1_7(a) = 0
            ch_Teki1_1_Rtk1_8(a) = 0
            ch_Teki1_1_Sxyt1_1(a) = 0
            ch_Teki1_1_Sx1_1(a) = 0
            ch_Teki1_1_Sx1_2(a) = 0
            ch_Teki1_1_Sy1_1(a) = 0
            ch_Teki1_1_Sy1_2(a) = 0
            ch_Teki1_1_BkfCt1_1(a) = 0
            ch_Teki1_1_BkfCnt1_1(a) = 0
        Next
    End Sub

    ''' <summary>
    ''' ADD_DX and ADD_DY are not per-axis velocities: MoveTeki1_1 multiplies them by the cosine and
    ''' sine of the heading, so they act as step lengths along the path.
    ''' </summary>
    Private Sub PutTeki1_1p(ByVal ti1_1 As Integer, ByVal PUT_PX As Integer, ByVal PUT_PY As Integer, ByVal ADD_DX As Integer, ByVal ADD_DY As Integer)
        ' A busy slot ignores the call; nothing looks for another free slot, so a spawn aimed at
        ' an active index is simply lost.
        If ch_Teki1_1_Active(ti1_1) = 0 Then
            ch_Teki1_1_Px(ti1_1) = PUT_PX
            ch_Teki1_1_Py(ti1_1) = PUT_PY
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY
            ' Every tick counter and angle goes back to zero so the slot's swing and pulse scripts
            ' start from their first tick, whatever the slot's last use left behind.
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Rt1_10(ti1_1) = 0
            ch_Teki1_1_Rt1_11(ti1_1) = 0
            ch_Teki1_1_Rt1_12(ti1_1) = 0
            ch_Teki1_1_Rt1_13(ti1_1) = 0
            ch_Teki1_1_Rt1_14(ti1_1) = 0
            ch_Teki1_1_Rt1_15(ti1_1) = 0
            ch_Teki1_1_Rt1_16(ti1_1) = 0
            ch_Teki1_1_Rt1_17(ti1_1) = 0
            ch_Teki1_1_Rt1_18(ti1_1) = 0
            ch_Teki1_1_Rtk1_1(ti1_1) = 0
            ch_Teki1_1_Rtk1_2(ti1_1) = 0
            ch_Teki1_1_Rtk1_3(ti1_1) = 0
            ch_Teki1_1_Rtk1_4(ti1_1) = 0
            ch_Teki1_1_Rtk1_5(ti1_1) = 0
            ch_Teki1_1_Rtk1_6(ti1_1) = 0
            ch_Teki1_1_Rtk1_7(ti1_1) = 0
            ch_Teki1_1_Rtk1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0

            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0

            ' Active is set after all the resets, so the slot starts moving on the next Move call
            ' with clean state.
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Each call is one tick for one slot and does nothing when the slot is free; the position
    ''' update runs only when m_Back_No is from 1 to 7 and the slot falls in one of three index
    ''' lists, but the culling and hit test below run for every active slot.
    ''' </summary>
    Private Sub MoveTeki1_1(ByVal ti1_1 As Integer)
        If ch_Teki1_1_Active(ti1_1) = 1 Then
            ' BkfCt1_1 counts 1 to 21 and then returns to 0, so one cycle is 21 calls; BkfCnt1_1
            ' rises by 1 on ticks 1 to 10 and falls by 1 on ticks 11 to 20, going 0 up to 10 and
            ' back to 0 each cycle.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 21 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) += 1
            End If

            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
            End If
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then
                ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
            End If

            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 21 Then
                ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            End If


            ' Runs only while D2_1D is 1 and only for slots 0 to 4.
            If D2_1D = 1 Then
                If ti1_1 >= 0 And ti1_1 <= 4 Then
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                    End If

                    ' Over one 40-tick cycle, Sx1_1 and Sy1_1 go 0 to +20 to 0 to -20 to 0 in
                    ' steps of 2, and Sx1_2 and Sy1_2 do the mirror image, so all four stay within
                    ' -20 to +20 and end each cycle where they began.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then
                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Sx1_1(ti1_1) -= 2
                        ch_Teki1_1_Sy1_1(ti1_1) -= 2
                        ch_Teki1_1_Sx1_2(ti1_1) += 2
                        ch_Teki1_1_Sy1_2(ti1_1) += 2
                    End If
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Sx1_1(ti1_1) += 2
                        ch_Teki1_1_Sy1_1(ti1_1) += 2
                        ch_Teki1_1_Sx1_2(ti1_1) -= 2
                        ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    End If

                    ' The reset happens after tick 40 has already applied its +2, so the next call
                    ' starts again at tick 1.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then
                        ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                    End If
                End If
            End If


            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' In Visual Basic, And binds tighter than Or, so this reads as a union of index
                ' ranges; the ranges 28 to 45 are split into pieces but cover every index between
                ' them.
                If ti1_1 >= 0 And ti1_1 <= 2 Or ti1_1 >= 9 And ti1_1 <= 21 _
                Or ti1_1 >= 28 And ti1_1 <= 33 Or ti1_1 >= 34 And ti1_1 <= 38 _
                Or ti1_1 >= 39 And ti1_1 <= 42 Or ti1_1 >= 43 And ti1_1 <= 45 Or ti1_1 = ch_Teki1_1_MAX Then
                    ' Mrt1_1 runs 1 to 201 and then goes back to 0, so the whole script repeats
                    ' every 201 calls.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If

                    ' Each band adds or takes 9 degrees per tick, 90 per band: Mr1_1 goes 0, +90,
                    ' 0, -90, 0 three times by tick 120, climbs to +360 over ticks 121 to 160, and
                    ' comes back to 0 by tick 200, so a 201-tick cycle ends where it began.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    ' These two bands are 40 ticks long rather than 10, which turns the heading
                    ' through a full circle and back instead of a quarter turn.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If


                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 0
                    End If

                    ' The base heading is PI, so with Mr1_1 = 0 and a positive Dx the x position
                    ' drops by Dx each tick; at Mr1_1 = 90 the angle is 270 degrees, cos is 0 and
                    ' Py changes by -Dy.
                    ch_Teki1_1_Px(ti1_1) = CInt(ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Cos(PI + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))
                    ' CInt rounds each step to the nearest whole number, so small steps can
                    ' vanish: with Dy = 1 and a sine below 0.5 in size, Py does not move that
                    ' tick.
                    ch_Teki1_1_Py(ti1_1) = CInt(ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Sin(PI + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))


                End If
            End If

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Second group, slots 3 to 5 and 22 to 24; its script is mirrored by the third
                ' group below.
                If ti1_1 >= 3 And ti1_1 <= 5 Or ti1_1 >= 22 And ti1_1 <= 24 Then
                    ' The counter climbs to 121 and is then set back to 31, so ticks 1 to 30 run
                    ' once per spawn as a lead-in, and each later lap covers ticks 32 to 121.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If

                    ' Ticks 1 to 10 hold the heading straight at the base angle.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = 0
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ' VB's CInt rounds halves to even, so with a whole even angle each step
                        ' takes 4 and not 4.5: 0 becomes -4, -8, ... and reaches -80 after ticks
                        ' 11 to 30.
                        ch_Teki1_1_Mr1_1(ti1_1) = CInt(ch_Teki1_1_Mr1_1(ti1_1) - 4.5)
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = CInt(ch_Teki1_1_Mr1_1(ti1_1) - 4.5)
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    ' No band covers ticks 71 to 80, so the angle holds its value for those ten
                    ' ticks.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If

                    ' The reset lands on 31, and the increment at the top of the next call makes
                    ' it 32, so tick 31 itself is not repeated.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 31
                    End If

                    ' The base heading is 270 degrees: at Mr1_1 = 0 the slot moves by -Dy in y
                    ' only, and at -80 the angle is 190 degrees, so x changes by about -0.98 Dx
                    ' per tick.
                    ch_Teki1_1_Px(ti1_1) = CInt(ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Cos(PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))
                    ch_Teki1_1_Py(ti1_1) = CInt(ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Sin(PI * 3 / 2 + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))
                End If
            End If

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Third group, slots 6 to 8 and 25 to 27, runs the same counter as the second
                ' group with every angle change reversed in sign.
                If ti1_1 >= 6 And ti1_1 <= 8 Or ti1_1 >= 25 And ti1_1 <= 27 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = 0
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then
                        ' Rounding half to even from an even angle gives +4 per tick here, so the
                        ' lead-in reaches +80 by tick 30.
                        ch_Teki1_1_Mr1_1(ti1_1) = CInt(ch_Teki1_1_Mr1_1(ti1_1) + 4.5)
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then
                        ch_Teki1_1_Mr1_1(ti1_1) = CInt(ch_Teki1_1_Mr1_1(ti1_1) + 4.5)
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then
                        ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    End If
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then
                        ch_Teki1_1_Mr1_1(ti1_1) += 9
                    End If

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then
                        ch_Teki1_1_Mrt1_1(ti1_1) = 31
                    End If

                    ' The base heading is 90 degrees, the opposite of the second group's 270, so
                    ' at Mr1_1 = 0 the slot moves by +Dy in y.
                    ch_Teki1_1_Px(ti1_1) = CInt(ch_Teki1_1_Px(ti1_1) + ch_Teki1_1_Dx(ti1_1) * Cos(PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))
                    ch_Teki1_1_Py(ti1_1) = CInt(ch_Teki1_1_Py(ti1_1) + ch_Teki1_1_Dy(ti1_1) * Sin(PI / 2 + ch_Teki1_1_Mr1_1(ti1_1) * PI / 180))

                End If
            End If

            ' The box is checked on every active slot every call, whatever group it is in or
            ' whether it moved this tick.
            If ch_Teki1_1_Px(ti1_1) <= -800 Or ch_Teki1_1_Px(ti1_1) >= 7280 _
            Or ch_Teki1_1_Py(ti1_1) <= -1500 Or ch_Teki1_1_Py(ti1_1) >= 2190 Then
                ' A freed slot is parked at 3550, 345 rather than the 5550 that InitTeki1_1 uses,
                ' and Put sets a new position before the slot is used again.
                ch_Teki1_1_Px(ti1_1) = 3550
                ch_Teki1_1_Py(ti1_1) = 345
                ch_Teki1_1_Active(ti1_1) = 0
            End If


            ' The hit test only runs while m_GameTime is from 201 to 8000, counting both ends.
            If m_GameTime >= 201 And m_GameTime <= 8000 Then
                ' The test point is the slot position plus 15 on each axis, checked against an
                ' inclusive box 120 wide and 50 tall from ch_Jiki1_1_Px/Py; for example, with that
                ' corner at 1000, 300 and the slot at 1100, 320, the point 1115, 335 lies inside
                ' and counts as a hit.
                If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 120 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 50 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 0 Then
                    If ti1_1 = ch_Teki1_1_MAX And m_GameTime = 6500 Then
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    Else
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    End If

                    ' A hit neither frees nor moves the slot, so the flags are set again on each
                    ' later call while the overlap lasts.
                    ch_Jiki1_1_BonBon = 1
                End If
            End If

        End If
    End Sub

End Class
