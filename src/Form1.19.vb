' Runs two pools of moving sprites, Val0_0_0 and Val1_0_0, held in form-level arrays indexed by a
' source number Kazu0 and a slot 0–19. A caller invokes Set* once per step for a source. It
' advances that source's counter, and at fixed counts Set_Put1* hands one slot to Put*. Put*
' places the slot relative to ch_Teki1_1_Px/Py and marks it active. Move* steers and advances
' every active slot, parks and deactivates slots that leave the bounds, and raises
' ch_Jiki1_1_BonBon when a slot overlaps a rectangle around ch_Jiki1_1_Px/Py. Draw* paints active
' slots onto the given bitmap, rotated to their heading; positioning, steering and drawing all
' require m_Back_No in 1..7.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arms one Val0_0_0 slot (source Kazu0, slot Kazu1) by placing it and giving it a fresh motion
    ''' state. A slot that is still active is left untouched, so a slot whose spawn count comes
    ''' round while it is still moving is skipped for that cycle.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' For any source outside the groups below, or when m_Back_No is outside 1..7, x and y
            ' keep their prior values. After a retire in Move that is the park point (3830, 355),
            ' beyond the x bound of 1340, so such a slot is retired on its first Move step.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Sources 9–18 spawn at (Px+45, Py+45).
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 30
                End If
                ' The offsets reduce to (Px+273, Py+139).
                If Kazu0 = 19 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 + 64 + 260
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 + 62 - 29 + 160
                End If
                ' The offsets reduce to x = Px+106 and y = Py+81 - 4*Rt1_4 + 4*Rt1_5. For example,
                ' Rt1_4 = 1 and Rt1_5 = 0 give y = Py+77.
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 41 + 80
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) + 120
                End If
                ' The offsets reduce to x = Px+191 + 5*Rt1_2 and y = Py-81 + 25*Rt1_3.
                If Kazu0 = 28 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 196 - 50 + 5 * ch_Teki1_1_Rt1_2(Kazu0) + 160
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 250 + 25 * ch_Teki1_1_Rt1_3(Kazu0) + 260
                End If
                ' Same offset as sources 9–18: (Px+45, Py+45).
                If Kazu0 >= 39 And Kazu0 <= 42 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 60
                End If
                ' The offsets reduce to x = Px+246 - 15*(Rt1_4 + Rt1_6) and y = Py+48 + 13*Rt1_3.
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 40 - 15 * ch_Teki1_1_Rt1_4(Kazu0) - 15 * ch_Teki1_1_Rt1_6(Kazu0) + 251
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 22 + 13 * ch_Teki1_1_Rt1_3(Kazu0) + 141
                End If
            End If
            ' Speed is 12 on each axis. Move multiplies these by cos and sin of dr, so the slot
            ' moves 12 pixels per step along its heading.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ' Zeroing drt restarts Move's steering schedule, so the first Move step (drt = 1)
            ' snaps the heading to its starting angle.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set last; Move and Draw only process slots whose active flag is 1.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Slot ie1 fires when the source counter equals 5 + 5*ie1. Slot 0 fires at count 5, slot 1 at
    ''' 10, and slot 19 at 100, one spawn every five calls.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Spawn clock for one source, only for sources 9–21, 28 and 39–45. VB's And binds tighter than
    ''' Or, so the inner test reads (9–21) or 28 or (39–45).
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 And _
         (Kazu0 >= 9 And Kazu0 <= 21 Or _
          Kazu0 = 28 Or _
          Kazu0 >= 39 And Kazu0 <= 45) Then
            ' The counter is raised before the slot scan, so the first call after a reset tests
            ' count 1.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) += 1
            ' Each of the 20 thresholds is distinct, so at most one slot can match a given count.
            For i = 0 To 20 - 1
                Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(Kazu0, i)
            Next i
            ' The reset comes after the scan. Counts 101–199 spawn nothing, giving a 200-call
            ' cycle in which 20 slots are issued and then a pause follows.
            If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' Advances every active Val0_0_0 slot of every source by one step, then retires it if it is
    ''' out of bounds and tests it against the player rectangle.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_D_V1_Val0_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 20 - 1
                If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Only these sources get the turning schedule. An active slot of any other
                        ' source keeps its current dr and moves in a straight line.
                        If Kazu0 >= 9 And Kazu0 <= 18 Or _
                           Kazu0 = 19 Or _
                           Kazu0 = 20 Or Kazu0 = 21 Or _
                           Kazu0 = 28 Or _
                           Kazu0 >= 39 And Kazu0 <= 42 Or _
                           Kazu0 >= 43 And Kazu0 <= 45 Then


                            ' drt is a per-slot step counter that selects the steering phase
                            ' below.
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ' Steps 1–3 pin the heading at 40 degrees (0.698 rad).
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.6981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 17 Then
                                ' Steps 4–17 add 10 degrees each. Fourteen steps add 140 degrees,
                                ' so the heading reaches 180 degrees at drt 17.
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.17453292519943295
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 18 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ' Steps 18–400 add 0.4 degrees each. These 383 steps add 153.2
                                ' degrees, so the heading reaches about 333.2 degrees by drt 400.
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.006981317007977318
                            End If
                            ' At drt 401 the counter drops to 0 without turning. The next step's
                            ' drt = 1 snaps the heading back to 40 degrees, so the pattern
                            ' repeats.
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If

                    ' Polar step in bitmap coordinates, where y grows downward. At drt 1 with
                    ' speed 12: x += 12*cos(40°) ≈ 9.19 and y += 12*sin(40°) ≈ 7.71, moving right
                    ' and down. At 180 degrees the slot moves straight left.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' Bounds are asymmetric: the top edge allows y down to -600, while x is
                    ' limited to the open range -60 to 1340 and y must stay below 1320.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or _
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or _
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or _
                         ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ' Retired slots return to the same park point and zero speed that
                        ' InitTeki1_1_Bw_D_V1_Val1_0_0 uses, and become free for Put to reuse.
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' The overlap test runs only for x > 0, and only after this step's movement
                    ' and bounds check.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' Because of the Or, the test is skipped only when ch_Jiki1_1_Active is
                        ' not 1 and ch_Jiki1_1_BonBon is already set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '自機に中型魚弱と重なった場合ボンボンする処理
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                ' The hit box spans Px+30..Px+70 horizontally and Py+20..Py+40
                                ' vertically. A hit only sets BonBon to 1, never clears it, and
                                ' the slot itself stays active.
                                If ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Paints active Val0_0_0 slots onto CanvasWork, one loop per source group with a sprite image
    ''' chosen per subrange. Nothing is drawn outside m_Back_No 1..7, though Move still advances
    ''' slots then.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu0 = 9 To 21

                For Kazu1 = 0 To 20 - 1
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix0 As New Matrix()
                        ' The rotation angle is 180 degrees plus the heading in degrees, rounded
                        ' by CInt, around the slot's rounded centre. For example, dr = 40° gives
                        ' 220°.
                        myMatrix0.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        ' A new Graphics object is created per slot so that its transform affects
                        ' only this sprite; it is disposed together with the matrix once drawing
                        ' is done.
                        Dim myGraphics As Graphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix0

                        If Kazu0 >= 9 And Kazu0 <= 18 Then
                            ' The destination rectangle centres the 42×16 sprite on (x, y) at
                            ' (x-21, y-8), and the whole image is used as the source.
                            myGraphics.DrawImage(PicZak3y_Val04.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 42 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 16 / 2)), New Size(42, 16)), _
                             New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 19 Then
                            ' 58×16 sprite, centred at (x-29, y-8).
                            myGraphics.DrawImage(PicSt3_Sfs0_2_Val01.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 58 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 16 / 2)), New Size(58, 16)), _
                             New Rectangle(New Point(0, 0), New Size(58, 16)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 = 20 Or Kazu0 = 21 Then
                            ' 42×18 sprite, centred at (x-21, y-9).
                            myGraphics.DrawImage(PicSt3_Sfs0_0_Op0_0_Val01.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 42 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 18 / 2)), New Size(42, 18)), _
                             New Rectangle(New Point(0, 0), New Size(42, 18)), GraphicsUnit.Pixel)
                        End If
                        myGraphics.Dispose()
                        myMatrix0.Dispose()
                    End If
                Next Kazu1
            Next Kazu0


            ' A separate single-source loop, because source 28 uses its own image.
            For Kazu0 = 28 To 28

                For Kazu1 = 0 To 20 - 1
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix3 As New Matrix()
                        myMatrix3.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim myGraphics As Graphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix3

                        If Kazu0 = 28 Then
                            ' 56×22 sprite, centred at (x-28, y-11).
                            myGraphics.DrawImage(PicSt3_Sfs1_1_Val01.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 56 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 22 / 2)), New Size(56, 22)), _
                             New Rectangle(New Point(0, 0), New Size(56, 22)), GraphicsUnit.Pixel)
                        End If
                        myGraphics.Dispose()
                        myMatrix3.Dispose()
                    End If
                Next Kazu1
            Next Kazu0


            ' Sources 39–45 share one loop; the image is chosen by subrange.
            For Kazu0 = 39 To 45

                For Kazu1 = 0 To 20 - 1
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix7 As New Matrix()
                        myMatrix7.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim myGraphics As Graphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix7

                        If Kazu0 >= 39 And Kazu0 <= 42 Then
                            ' 46×20 sprite, centred at (x-23, y-10).
                            myGraphics.DrawImage(PicSt3_Sfs2_0_Op2_0_Val05.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 46 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 20 / 2)), New Size(46, 20)), _
                             New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)
                        End If
                        If Kazu0 >= 43 And Kazu0 <= 45 Then
                            ' 58×22 sprite, centred at (x-29, y-11).
                            myGraphics.DrawImage(PicSt3_Sfs2_1_Val01.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 58 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 22 / 2)), New Size(58, 22)), _
                             New Rectangle(New Point(0, 0), New Size(58, 22)), GraphicsUnit.Pixel)
                        End If
                        myGraphics.Dispose()
                        myMatrix7.Dispose()
                    End If
                Next Kazu1
            Next Kazu0
        End If
    End Sub

#Region "Mデータの初期処理 - Val1_0_0"
    ''' <summary>
    ''' Parks and deactivates every Val1_0_0 slot of every source and zeroes each source's spawn
    ''' counter, so a later Set call starts the 200-call cycle from count 1.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val1_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 20 - 1
                ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Same arming rule as the Val0_0_0 Put: an inactive slot only, with position set only for
    ''' source 28 or 43–45 when m_Back_No is in 1..7.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 28 Then
                    ' This works out to x = Px - 45 + 5*Rt1_2 and y = Py - 33 + 12*Rt1_3.
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 50 + 5 * ch_Teki1_1_Rt1_2(Kazu0) + 120
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 120 + 12 * ch_Teki1_1_Rt1_3(Kazu0) + 152
                End If

                ' Offsets reduce to (Px+75, Py+145), with no Rt terms.
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 120
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 260
                End If
            End If
            ' Same starting motion as Val0_0_0: speed 12, and a heading that restarts at step 1 of
            ' Move's schedule.
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Same 5 + 5*ie1 threshold as Val0_0_0: slot 0 at count 5 and slot 19 at count 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V1_Val1_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Spawns only for sources 28 and 43–45, using the same 200-call cycle and the same reset after
    ''' the scan.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V1_Val1_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 And _
          (Kazu0 = 28 Or _
          Kazu0 >= 43 And Kazu0 <= 45) Then
            ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) += 1
            For i = 0 To 20 - 1
                Set_Put1_Teki1_1_Bw_D_V1_Val1_0_0(Kazu0, i)
            Next i
            If ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_Bw_D_V1_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same movement, retirement and hit test as MoveTeki1_1_Bw_D_V1_Val0_0_0, but the turning
    ''' schedule applies only to sources 28 and 43–45.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_D_V1_Val1_0_0()
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To 20 - 1
                If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If Kazu0 = 28 Or _
                           Kazu0 >= 43 And Kazu0 <= 45 Then

                            ' Same phases: 40 degrees for drt 1–3, +10 degrees per step for 4–17,
                            ' +0.4 degrees per step for 18–400, and a restart after 401.
                            ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0.6981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 17 Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) += 0.17453292519943295
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 18 And ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) += 0.006981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If

                    ' Each step moves the slot 12 pixels along its current heading.
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ' Slots leaving the box from -60 to 1340 in x and -600 to 1320 in y are parked
                    ' at (3830, 355) and freed.
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or _
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) >= 1340 Or _
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) <= -600 Or _
                         ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Uses the same hit box as Val0_0_0: Px+30..Px+70 by Py+20..Py+40.
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '自機に中型魚弱と重なった場合ボンボンする処理
                            If ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Paints active Val1_0_0 slots for source 28 and sources 43–45, each with its own image,
    ''' rotated by 180 degrees plus the heading as in the Val0_0_0 drawing.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu0 = 28 To 28

                For Kazu1 = 0 To 20 - 1
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix3 As New Matrix()
                        myMatrix3.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1))))
                        Dim myGraphics As Graphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix3

                        If Kazu0 = 28 Then
                            ' 54×22 sprite, centred at (x-27, y-11).
                            myGraphics.DrawImage(PicSt3_Sfs1_0_Val00.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) - 54 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) - 22 / 2)), New Size(54, 22)), _
                             New Rectangle(New Point(0, 0), New Size(54, 22)), GraphicsUnit.Pixel)
                        End If
                        myGraphics.Dispose()
                        myMatrix3.Dispose()
                    End If
                Next Kazu1
            Next Kazu0


            For Kazu0 = 43 To 45

                For Kazu1 = 0 To 20 - 1
                    If ch_Teki1_1_Bw_D_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim myMatrix8 As New Matrix()
                        myMatrix8.RotateAt(CInt(180 + ch_Teki1_1_Bw_D_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1))))
                        Dim myGraphics As Graphics = Graphics.FromImage(CanvasWork)
                        myGraphics.Transform = myMatrix8

                        If Kazu0 >= 43 And Kazu0 <= 45 Then
                            ' 50×20 sprite, centred at (x-25, y-10).
                            myGraphics.DrawImage(PicSt3_Sfs2_0_Val00.Image, _
                             New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_x(Kazu0, Kazu1) - 50 / 2), _
                              CInt(ch_Teki1_1_Bw_D_V1_Val1_0_0_y(Kazu0, Kazu1) - 20 / 2)), New Size(50, 20)), _
                             New Rectangle(New Point(0, 0), New Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        myGraphics.Dispose()
                        myMatrix8.Dispose()
                    End If
                Next Kazu1
            Next Kazu0
        End If
    End Sub
#End Region


End Class
