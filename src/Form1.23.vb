' Steps and renders two families of enemy shots, each kept in parallel arrays indexed by emitter i
' (0 to ch_Teki1_1_MAX) and slot j (0 to 19), and sharing the globals m_Back_No, ch_Jiki1_1_Px/Py
' and ch_Jiki1_1_BonBon. The U family has only a per-frame move and a draw here. The D family adds
' a reset, a placement routine and counter-driven spawners that call placement. Spawning fills
' slots, move turns each shot's angle, advances it, parks it once it leaves the field and flags a
' player hit, and draw paints each active shot rotated to its angle. Shots start heading left at
' angle π; the U angle grows so paths bend up the screen, and the D angle shrinks so they bend
' down.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every active U shot by one frame. While m_Back_No is 1 to 7 it turns the angle for
    ''' emitter 28 and emitters 34 to 38. It then moves the shot along its angle, parks it when it
    ''' leaves the field and sets ch_Jiki1_1_BonBon when it overlaps the player box. Shots of other
    ''' emitters, and any shot while m_Back_No is outside 1 to 7, keep their angle and fly straight.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V1_Val3_0_0()
        Dim i As Integer
        Dim j As Integer
        i = 0
        Do While i <= ch_Teki1_1_MAX
            j = 0
            Do While j <= 19
                If ch_Teki1_1_U_V1_Val3_0_0_active(i, j) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i = 28 Then
                            ' drt is a per-shot frame counter that drives the angle schedule. On
                            ' counts 1 to 3 the angle is pinned to π (straight left), and from 4
                            ' to 400 it turns. At 401 it is set back to 3, so the next call lands
                            ' on 4 and turning continues without snapping back to π.
                            ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 1 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) = Math.PI
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 4 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 13 Then
                                    ' Adds π/360, about 0.5 degree per frame. Since sin(π+e) is
                                    ' negative, y falls and the shot curves up the screen; after
                                    ' 100 turning frames it heads about 50 degrees above left.
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) += 0.008726646259971648
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 14 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) += 0.008726646259971648
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                        ' Emitters 34 to 38 follow the same drt schedule as emitter 28 but with a
                        ' faster turn.
                        If i >= 34 And i <= 38 Then
                            ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 1 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) = Math.PI
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 4 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 13 Then
                                    ' π·1.1/180, about 1.1 degrees per frame, so these shots curve
                                    ' up a little more than twice as sharply as emitter 28's.
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) += 0.019198621771937627
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 14 And ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) += 0.019198621771937627
                                End If
                                If ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_U_V1_Val3_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                    End If
                    ' dx scales the cosine and dy the sine. With dx = dy = 10 and angle π a shot
                    ' moves 10 pixels left and 0 vertically; unequal dx and dy would stretch the
                    ' curve on one axis.
                    ch_Teki1_1_U_V1_Val3_0_0_x(i, j) += ch_Teki1_1_U_V1_Val3_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_U_V1_Val3_0_0_dr(i, j))
                    ch_Teki1_1_U_V1_Val3_0_0_y(i, j) += ch_Teki1_1_U_V1_Val3_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_U_V1_Val3_0_0_dr(i, j))
                    '画面外
                    If ch_Teki1_1_U_V1_Val3_0_0_x(i, j) <= -130 Or ch_Teki1_1_U_V1_Val3_0_0_x(i, j) >= 1410 Or ch_Teki1_1_U_V1_Val3_0_0_y(i, j) <= -60 Or ch_Teki1_1_U_V1_Val3_0_0_y(i, j) >= 780 Then
                        ' A shot past x -130/1410 or y -60/780 (inclusive) is parked at (3830,
                        ' 355) with zero speed and marked inactive, which is the state the D
                        ' placement routine requires before it will reuse a slot.
                        ch_Teki1_1_U_V1_Val3_0_0_x(i, j) = 3830
                        ch_Teki1_1_U_V1_Val3_0_0_y(i, j) = 355
                        ch_Teki1_1_U_V1_Val3_0_0_dx(i, j) = 0
                        ch_Teki1_1_U_V1_Val3_0_0_dy(i, j) = 0
                        ch_Teki1_1_U_V1_Val3_0_0_active(i, j) = 0
                    End If
                    '自機1
                    If ch_Teki1_1_U_V1_Val3_0_0_x(i, j) > 0 Then
                        ' The hit test runs only while x is positive and either ch_Jiki1_1_Active
                        ' is 1 or BonBon is still 0. A hit only sets BonBon to 1; the shot stays
                        ' active and keeps flying.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The player's hit box spans (Px+20, Py+30) to (Px+50, Py+70), bounds
                            ' inclusive; with Px = 100 and Py = 200, a shot at (135, 250) hits.
                            If ch_Teki1_1_U_V1_Val3_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_U_V1_Val3_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_U_V1_Val3_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_U_V1_Val3_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                j += 1
            Loop
            i += 1
        Loop
    End Sub
    ''' <summary>
    ''' Draws active U shots onto CanvasWork, but only for emitter 28 and emitters 34 to 38 and only
    ''' while m_Back_No is 1 to 7; other emitters' U shots are moved but not painted by this
    ''' routine.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V1_Val3_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim i As Integer
        Dim j As Integer
        Dim g As Graphics
        Dim matrix1 As System.Drawing.Drawing2D.Matrix
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            i = 28
            Do While i <= 28
                j = 0
                Do While j <= 19
                    If ch_Teki1_1_U_V1_Val3_0_0_active(i, j) = 1 Then
                        ' A fresh matrix and Graphics per shot keep one shot's rotation from
                        ' carrying into the next draw; both are disposed right after the sprite is
                        ' drawn.
                        matrix1 = New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is 180 plus the angle in degrees, rounded by CInt, about
                        ' the rounded shot centre. At angle π this is 360, so the sprite is drawn
                        ' unrotated while flying left. After ten 0.5-degree turns the angle is
                        ' π+0.087, giving 365, a 5-degree turn.
                        matrix1.RotateAt(CInt(180.0# + ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) * 180.0# / Math.PI), New PointF(CInt(ch_Teki1_1_U_V1_Val3_0_0_x(i, j)), CInt(ch_Teki1_1_U_V1_Val3_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix1
                        If i = 28 Then
                            ' The 50 by 18 source is copied at the same size, offset by half its
                            ' width and height, so (x, y) is the sprite centre and the rotation
                            ' pivots there.
                            g.DrawImage(PicSt3_Sfs1_4_Val03.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_U_V1_Val3_0_0_x(i, j) - 25), CInt(ch_Teki1_1_U_V1_Val3_0_0_y(i, j) - 9)), New System.Drawing.Size(50, 18)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 18)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix1.Dispose()
                    End If
                    j += 1
                Loop
                i += 1
            Loop
            i = 34
            Do While i <= 38
                j = 0
                Do While j <= 19
                    If ch_Teki1_1_U_V1_Val3_0_0_active(i, j) = 1 Then
                        Dim matrix2 As New System.Drawing.Drawing2D.Matrix()
                        matrix2.RotateAt(CInt(180.0# + ch_Teki1_1_U_V1_Val3_0_0_dr(i, j) * 180.0# / Math.PI), New PointF(CInt(ch_Teki1_1_U_V1_Val3_0_0_x(i, j)), CInt(ch_Teki1_1_U_V1_Val3_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2
                        If i >= 34 And i <= 38 Then
                            ' The 46 by 18 sprite is centred the same way, offset by 23 and 9.
                            g2.DrawImage(PicSt3_S03_Robo0_2_Val01.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_U_V1_Val3_0_0_x(i, j) - 23), CInt(ch_Teki1_1_U_V1_Val3_0_0_y(i, j) - 9)), New System.Drawing.Size(46, 18)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 18)), GraphicsUnit.Pixel)
                        End If
                        g2.Dispose()
                        matrix2.Dispose()
                    End If
                    j += 1
                Loop
                i += 1
            Loop
        Else
        End If
    End Sub
    ''' <summary>
    ''' Returns every D slot of every emitter to the parked, inactive state and zeroes each
    ''' emitter's spawn counter, so counting starts from 0 and every slot is free for placement.
    ''' </summary>
    Private Sub InitTeki1_1_D_V1_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        i = 0
        Do While i <= ch_Teki1_1_MAX
            j = 0
            Do While j <= 19
                ch_Teki1_1_D_V1_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_D_V1_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_D_V1_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) = 0.0#
                ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 0
                j += 1
            Loop
            ch_Teki1_1_D_V1_Val0_0_0_cnt(i) = 0
            i += 1
        Loop
    End Sub
    ''' <summary>
    ''' Places D shot Kazu1 of emitter Kazu0 only if that slot is inactive; a call on a live slot
    ''' does nothing. The start point is an offset from the emitter's ch_Teki1_1_Px/Py chosen by
    ''' emitter group, and some groups shift it further by ch_Teki1_1_Rt values. The shot then gets
    ''' speed 10 on both axes, angle π and a zeroed schedule.
    ''' </summary>
    Private Sub PutTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' If m_Back_No is outside 1 to 7 or Kazu0 is in no group below, x and y keep the
            ' parked (3830, 355). The shot is still activated, but its first move leaves it at x =
            ' 3820, past the 1410 limit, so it is parked again at once.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    ' Emitters 9 to 18 start at Px - 12, Py + 33.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 27
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 18
                End If
                If Kazu0 = 28 Then
                    ' The constants fold to x = Px - 196 - 18*Rt1_4 and y = Py + 126.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0) + 68
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 23 + 145
                End If
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ' Folds to x = Px - 15 + 3·Rt1_5 and y = Py + 15.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 3 * ch_Teki1_1_Rt1_5(Kazu0)
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 30
                End If
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ' Folds to x = Px - 237 + Rtk1_2 and y = Py - 41 - Rtk1_2, so a larger Rtk1_2
                    ' shifts the start right and up by the same amount.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 - 21 - 129 + ch_Teki1_1_Rtk1_2(Kazu0) + 60
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 22 + 45 - ch_Teki1_1_Rtk1_2(Kazu0) + 88
                End If
                If Kazu0 >= 39 And Kazu0 <= 42 Then
                    ' Folds to x = Px - 82 + 5·(Rt1_6 - Rt1_7) and y = Py + 76 + 4·(Rt1_3 + Rt1_4
                    ' - Rt1_2 - Rt1_5).
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 99 + 5 * ch_Teki1_1_Rt1_6(Kazu0) - 5 * ch_Teki1_1_Rt1_7(Kazu0) + 32
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) - 4 * ch_Teki1_1_Rt1_5(Kazu0) + 54
                End If
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ' Folds to x = Px - 425 and y = Py + 79 - 8·Rt1_5.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39 - 31 - 85 - 88 - 207 + 199
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 45 + 35 - 46 + 84 - 8 * ch_Teki1_1_Rt1_5(Kazu0) + 46
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ' With angle π, speed 10 on each axis gives 10 pixels per frame straight left at
                ' first.
                ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            End If
            ' Starting drt at 0 makes the first move raise it to 1, so the shot spends three
            ' frames pinned at π before it begins to turn.
            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Requests slot i when the emitter's counter equals 4·i (i + 3i); for example, slot 3 is
        ' requested at count 12.
        If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_D_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetPtn5Teki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Requests slot i when the counter equals 5·i, so slot 4 is requested at count 20;
        ' placement still skips a slot that is active.
        If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 5 * (i) Then
            PutTeki1_1_D_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Advances one emitter's spawn counter while m_Back_No is 1 to 7. For emitters 9 to 18, 28 to
    ''' 30 and 34 to 45 it then requests slots on a five-count rhythm; other emitters only count.
    ''' </summary>
    Private Sub SetTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' The counter is raised before slots are tested and cleared only after, so the tested
            ' values run from 1 to 95 in each cycle. Slot 0, which needs count 0, is not matched,
            ' while slots 1 to 19 fire at 5, 10, ..., 95.
            ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) += 1
            If (Kazu0 >= 9 And Kazu0 <= 18) Or (Kazu0 = 28 Or Kazu0 = 29 Or Kazu0 = 30) Or (Kazu0 >= 34 And Kazu0 <= 45) Then
                i = 0
                Do While i <= 19
                    SetPtn5Teki1_1_D_V1_Val0_0_0(Kazu0, i)
                    i += 1
                Loop
                ' Resetting at 95 makes the volley repeat every 95 calls. A slot still in flight
                ' from the last cycle is skipped by placement rather than restarted.
                If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) >= 19 * 5 Then
                    ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        Else
            'Nop
        End If
    End Sub
    ''' <summary>
    ''' Runs the same per-frame pipeline as the U move, but the angle is decreased. sin(π-e) is
    ''' positive, so y grows and the shots curve down the screen; the turn rate depends on the
    ''' emitter group.
    ''' </summary>
    Private Sub MoveTeki1_1_D_V1_Val0_0_0()
        Dim i As Integer
        Dim j As Integer
        i = 0
        Do While i <= ch_Teki1_1_MAX
            j = 0
            Do While j <= 19
                If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If (i >= 9 And i <= 18) Or (i = 29 Or i = 30) Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) = Math.PI
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 13 Then
                                    ' π/150, 1.2 degrees per frame, for emitters 9 to 18, 29 and
                                    ' 30.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.020943951023931952
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 14 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.020943951023931952
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                        If i = 28 Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) = Math.PI
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 13 Then
                                    ' π/300, 0.6 degree per frame, for emitter 28.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.010471975511965976
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 14 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.010471975511965976
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                        ' These three emitter groups share the slowest turn.
                        If (i >= 34 And i <= 38) Or (i >= 39 And i <= 42) Or (i >= 43 And i <= 45) Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 1 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 3 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) = Math.PI
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 4 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 13 Then
                                    ' π/450, 0.4 degree per frame; after 90 turning frames these
                                    ' shots head 36 degrees below left.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.006981317007977318
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 14 And ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) <= 400 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) -= 0.006981317007977318
                                End If
                                If ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) >= 401 Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                    End If
                    ch_Teki1_1_D_V1_Val0_0_0_x(i, j) += ch_Teki1_1_D_V1_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_D_V1_Val0_0_0_dr(i, j))
                    ' After one turn at 1.2 degrees the angle is π-0.0209, so a speed-10 shot
                    ' moves about 10.0 pixels left and 0.21 down.
                    ch_Teki1_1_D_V1_Val0_0_0_y(i, j) += ch_Teki1_1_D_V1_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_D_V1_Val0_0_0_dr(i, j))
                    '画面外
                    If ch_Teki1_1_D_V1_Val0_0_0_x(i, j) <= -130 Or ch_Teki1_1_D_V1_Val0_0_0_x(i, j) >= 1410 Or ch_Teki1_1_D_V1_Val0_0_0_y(i, j) <= -60 Or ch_Teki1_1_D_V1_Val0_0_0_y(i, j) >= 780 Then
                        ' The limits and parking match the U shots, which returns the slot to the
                        ' inactive state placement needs.
                        ch_Teki1_1_D_V1_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_D_V1_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_D_V1_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_D_V1_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 0
                    End If
                    '自機1
                    If ch_Teki1_1_D_V1_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' This is the same box as in the U move, so changing the player's hit
                            ' area means editing both moves.
                            If ch_Teki1_1_D_V1_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_D_V1_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_D_V1_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_D_V1_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                j += 1
            Loop
            i += 1
        Loop
    End Sub
    ''' <summary>
    ''' Draws active D shots of emitters 9 to 18, 28 to 30 and 34 to 45 while m_Back_No is 1 to 7,
    ''' picking a sprite per group. Rotation follows the same 180-plus-angle rule as the U draw, so
    ''' a downward turn appears as a rotation just under 360.
    ''' </summary>
    Private Sub DrawTeki1_1_D_V1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Dim i As Integer
        Dim j As Integer
        Dim g As Graphics
        Dim matrix1 As System.Drawing.Drawing2D.Matrix
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            i = 9
            Do While i <= 18
                j = 0
                Do While j <= 19
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        matrix1 = New System.Drawing.Drawing2D.Matrix()
                        matrix1.RotateAt(CInt(180.0# + ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New PointF(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix1
                        ' The height is 12 for both the source and the destination rectangles, so
                        ' the sprite is not scaled.
                        g.DrawImage(PicZak3y_Val06.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 19), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 6)), New System.Drawing.Size(38, 12)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(38, 12)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix1.Dispose()
                    End If
                    j += 1
                Loop
                i += 1
            Loop
            i = 28
            Do While i <= 30
                j = 0
                Do While j <= 19
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix2 As New System.Drawing.Drawing2D.Matrix()
                        matrix2.RotateAt(CInt(180.0# + ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New PointF(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2
                        If i = 28 Then
                            ' Each sprite's destination is offset by half its width and height, so
                            ' (x, y) stays both the centre and the rotation pivot.
                            g2.DrawImage(PicSt3_Sfs1_0_Val03.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 25), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(50, 20)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        If i = 29 Or i = 30 Then
                            g2.DrawImage(PicSt3_Sfs1_2_Op1_2_Val00.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(46, 18)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 18)), GraphicsUnit.Pixel)
                        End If
                        g2.Dispose()
                        matrix2.Dispose()
                    End If
                    j += 1
                Loop
                i += 1
            Loop
            i = 34
            Do While i <= 45
                j = 0
                Do While j <= 19
                    If ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 1 Then
                        Dim matrix2 As New System.Drawing.Drawing2D.Matrix()
                        matrix2.RotateAt(CInt(180.0# + ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) * 180.0# / Math.PI), New PointF(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j))))
                        Dim g2 As Graphics = Graphics.FromImage(CanvasWork)
                        g2.Transform = matrix2
                        If i >= 34 And i <= 38 Then
                            ' Within the 34 to 45 loop each sub-range gets its own sprite and
                            ' size: 48 by 20 here, 48 by 18 for 39 to 42 and 50 by 20 for 43 to
                            ' 45.
                            g2.DrawImage(PicSt3_S03_Robo0_5_Val00.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 24), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(48, 20)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(48, 20)), GraphicsUnit.Pixel)
                        End If
                        If i >= 39 And i <= 42 Then
                            g2.DrawImage(PicSt3_Sfs2_0_Op2_0_Val02.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 24), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(48, 18)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(48, 18)), GraphicsUnit.Pixel)
                        End If
                        If i >= 43 And i <= 45 Then
                            g2.DrawImage(PicSt3_Sfs2_7_Val02.Image, New Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_D_V1_Val0_0_0_x(i, j) - 25), CInt(ch_Teki1_1_D_V1_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(50, 20)), New Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        g2.Dispose()
                        matrix2.Dispose()
                    End If
                    j += 1
                Loop
                i += 1
            Loop
        Else
        End If
    End Sub
End Class
