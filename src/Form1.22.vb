' Spawns, steers, moves, collides and draws enemy shots, keeping each shot group in parallel
' two-dimensional arrays indexed first by enemy number and then by shot slot, and acting only
' while m_Back_No is between 1 and 7. Init parks every slot at (3830, 355) with no speed and marks
' it inactive. A per-enemy Set call advances a frame counter, and SetPtn5 passes matching slots to
' Put, which places the shot relative to the enemy and activates it. Move turns, advances, culls
' and hit-tests each active Val2 shot against the player. Draw renders the active shots from their
' x, y and dr arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each active Val1 shot for enemy groups 20-21, 28, 34-38 and 43-45 as a sprite centred
    ''' on its position. Each group has its own sprite and size. Every shot gets a fresh Graphics
    ''' and Matrix, so one shot's rotation never carries over to the next.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then

            Dim i As Integer


            For i = 20 To 21
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val1_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        ' The angle is 180 plus dr converted to degrees, then rounded to whole
                        ' degrees by CType. A shot heading left (dr = PI) gives 360, which is
                        ' drawn unrotated. The pivot is the shot's own centre, so the sprite turns
                        ' in place.
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val1_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i = 20 Or i = 21 Then

                            ' The destination is offset by half the 42x16 size, (x - 21, y - 8),
                            ' so that the sprite is centred on the shot's point. The source
                            ' rectangle copies the whole image at 1:1 scale.
                            g.DrawImage(Me.PicSt3_Sfs0_0_Op0_0_Val03.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t) - 21, Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t) - 8, Integer)), New Size(42, 16)), New Rectangle(New Point(0, 0), New Size(42, 16)), GraphicsUnit.Pixel)

                        End If
                        ' Disposing both objects each iteration releases the GDI+ handles that
                        ' would otherwise build up, one pair per drawn shot per frame.
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i


            ' Enemy 28 uses a 54x22 sprite, so it is offset by (27, 11) to centre it.
            For i = 28 To 28
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val1_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val1_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i = 28 Then

                            g.DrawImage(Me.PicSt3_Sfs1_0_Val02.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t) - 27, Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t) - 11, Integer)), New Size(54, 22)), New Rectangle(New Point(0, 0), New Size(54, 22)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i


            ' Enemies 34 to 38 share one 44x20 sprite, centred with offsets (22, 10).
            For i = 34 To 38
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val1_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val1_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i >= 34 And i <= 38 Then

                            g.DrawImage(Me.PicSt3_S03_Robo0_3_Val01.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t) - 22, Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t) - 10, Integer)), New Size(44, 20)), New Rectangle(New Point(0, 0), New Size(44, 20)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i


            ' Enemies 43 to 45 share one 48x22 sprite, centred with offsets (24, 11).
            For i = 43 To 45
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val1_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val1_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i >= 43 And i <= 45 Then

                            g.DrawImage(Me.PicSt3_Sfs2_4_Val00.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val1_0_0_x(i, t) - 24, Integer), CType(Me.ch_Teki1_1_U_V1_Val1_0_0_y(i, t) - 11, Integer)), New Size(48, 22)), New Rectangle(New Point(0, 0), New Size(48, 22)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i

        End If

    End Sub


    ''' <summary>
    ''' Resets every Val2 slot of every enemy to the parked, inactive state and zeroes each enemy's
    ''' launch counter. This must run before Set is used, so that counting starts from zero.
    ''' </summary>
    Private Sub InitTeki1_1_U_V1_Val2_0_0()
        Dim i, t As Integer

        For i = 0 To ch_Teki1_1_MAX
            For t = 0 To ch_Teki1_1_U_V1_Val2_0_0_MAX
                ' (3830, 355) is the parking spot. Move sends shots back here when they leave the
                ' world.
                Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) = 3830.0
                Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) = 355.0
                Me.ch_Teki1_1_U_V1_Val2_0_0_dx(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_dy(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) = 0.0
                Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_acnt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_stf(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_bonbon(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_bonbon_cnt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val2_0_0_active(i, t) = 0

            Next
            ' Each enemy has one counter shared by all its slots. SetTeki1_1_U_V1_Val2_0_0 uses it
            ' to time which slot launches.
            Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches slot Kazu1 of enemy Kazu0. A slot that is still active is left untouched, so a shot
    ''' in flight is never restarted. Only enemies 28 and 34 to 38 get a spawn point. For any other
    ''' enemy, the slot keeps whatever position it last had.
    ''' </summary>
    Private Sub PutTeki1_1_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If Me.ch_Teki1_1_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then


                If Kazu0 = 28 Then
                    ' The x offsets sum to -262, so enemy 28's shot starts 262 pixels left of Px.
                    Me.ch_Teki1_1_U_V1_Val2_0_0_x(Kazu0, Kazu1) = (Me.ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 133 + 13 + 51)
                    ' The offsets add up to -60, so the shot starts at Py - 60.
                    Me.ch_Teki1_1_U_V1_Val2_0_0_y(Kazu0, Kazu1) = (Me.ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 - 56 + 23 + 84)
                End If
                If Kazu0 >= 34 And Kazu0 <= 38 Then ' ロボ

                    ' The constant offsets sum to +73. The Rt1_6 and Rt1_7 terms then shift x by 3
                    ' pixels per unit, in opposite directions. For example, Rt1_6 = 2 and Rt1_7 =
                    ' 0 give Px + 67.
                    Me.ch_Teki1_1_U_V1_Val2_0_0_x(Kazu0, Kazu1) = (Me.ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 + 42 + 81 - 3 * Me.ch_Teki1_1_Rt1_6(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_7(Kazu0))
                    ' The constants sum to -172. Each of the Rt1_2 to Rt1_5 terms adds or removes
                    ' 3 pixels per unit. With all four at zero, the shot starts at Py - 172.
                    Me.ch_Teki1_1_U_V1_Val2_0_0_y(Kazu0, Kazu1) = (Me.ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 29 - 80 - 10 - 3 * Me.ch_Teki1_1_Rt1_2(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_3(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_4(Kazu0) - 3 * Me.ch_Teki1_1_Rt1_5(Kazu0) + 90 + 0)

                End If

            End If

            ' The speed is set only for slots 0 to 19. Other slots keep their current dx and dy,
            ' which are zero after Init or after Move parks them.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                Me.ch_Teki1_1_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 10
                Me.ch_Teki1_1_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 10
            End If
            ' Starting at PI points the shot straight left: cos(PI) = -1 and sin(PI) = 0.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                Me.ch_Teki1_1_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = Math.PI
            End If

            ' drt restarts at 0, so Move replays the heading sequence from its first step for the
            ' new shot.
            Me.ch_Teki1_1_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0

            Me.ch_Teki1_1_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            Me.ch_Teki1_1_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            Me.ch_Teki1_1_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            Me.ch_Teki1_1_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every field is ready. Move and Draw look only at
            ' slots with this flag.
            Me.ch_Teki1_1_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches slot i on the frame the enemy's counter equals 4 * i. For example, slot 3 fires at
    ''' count 12.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(Kazu0) = 1 * i + 3 * i Then
            Call PutTeki1_1_U_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Launches slot i when the counter equals 5 * i, which spaces launches five frames apart. For
    ''' example, slot 4 fires at count 20.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_U_V1_Val2_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Call once per frame for enemy Kazu0 to run its launch schedule.
    ''' </summary>
    Private Sub SetTeki1_1_U_V1_Val2_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then

            ' The counter is advanced before the slots are checked, so it is never 0 during the
            ' checks. The counts checked run from 1 to 95, which launches slots 1 to 19 at counts
            ' 5, 10, and so on up to 95.
            Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(Kazu0) += 1

            If Kazu0 = 28 Or (Kazu0 >= 34 And Kazu0 <= 38) Then

                ' Every slot is tested each frame, but at most one matches a given count, because
                ' the counts 5 * i are all distinct.
                For i = 0 To 19
                    Call SetPtn5Teki1_1_U_V1_Val2_0_0(Kazu0, i)
                Next i

                ' The reset comes after the loop, so slot 19 still launches at count 95 before the
                ' cycle starts again.
                If Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(Kazu0) >= 95 Then

                    Me.ch_Teki1_1_U_V1_Val2_0_0_cnt(Kazu0) = 0

                End If

            End If


        End If

    End Sub

    ''' <summary>
    ''' Advances every active Val2 shot by one frame. It updates the heading, moves the shot along
    ''' that heading, parks shots that leave the world, and marks the player as hit when a shot
    ''' lands in the player's box.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V1_Val2_0_0()
        Dim i, t As Integer

        For i = 0 To ch_Teki1_1_MAX
            For t = 0 To ch_Teki1_1_U_V1_Val2_0_0_MAX
                If Me.ch_Teki1_1_U_V1_Val2_0_0_active(i, t) = 1 Then

                    If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then 'レベル別

                        ' Enemy 28's shots hold their heading for the first three frames and then
                        ' turn by 0.5 degrees per frame. Because dr drops below PI, sin(dr)
                        ' becomes positive, so y grows and the path bends downward while still
                        ' moving left.
                        If i = 28 Then
                            ' drt counts frames since launch for every slot, but the heading logic
                            ' below applies only to slots 0 to 19.
                            Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) += 1

                            If t >= 0 And t <= 19 Then

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 1 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 3 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) = Math.PI

                                End If

                                ' This range and the next apply the same 0.5 degree step, so from
                                ' frame 4 on the shot turns at a steady rate.
                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 4 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 13 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) -= (Math.PI / 180 * 0.5) '方向転換（左回り）

                                End If

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 14 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 400 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) -= (Math.PI / 180 * 0.5)

                                End If

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 401 Then

                                    ' Setting drt to 3 means the next frame increments it to 4,
                                    ' which is inside the turning range. The turn therefore
                                    ' continues without dr being reset to PI, and drt stays
                                    ' bounded.
                                    Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) = 3

                                End If

                            End If
                        End If

                        ' Shots from enemies 34 to 38 follow the same timing but turn the other
                        ' way, by 0.9 degrees per frame. Because dr rises above PI, sin(dr)
                        ' becomes negative, so y shrinks and the path bends upward.
                        If i >= 34 And i <= 38 Then
                            Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) += 1

                            If t >= 0 And t <= 19 Then

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 1 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 3 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) = Math.PI

                                End If

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 4 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 13 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) += (Math.PI / 180 * 0.9)

                                End If

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 14 And Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) <= 400 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) += (Math.PI / 180 * 0.9)

                                End If

                                ' As for enemy 28, wrapping drt back to 3 keeps the turn going
                                ' while stopping the count from growing.
                                If Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) >= 401 Then

                                    Me.ch_Teki1_1_U_V1_Val2_0_0_drt(i, t) = 3

                                End If

                            End If
                        End If

                    End If

                    ' dx and dy scale the unit heading, so a speed of 10 moves the shot 10 pixels
                    ' per frame along dr. For example, at dr = PI the shot moves 10 pixels left
                    ' and 0 vertically.
                    Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) += Me.ch_Teki1_1_U_V1_Val2_0_0_dx(i, t) * Math.Cos(Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t))
                    Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) += Me.ch_Teki1_1_U_V1_Val2_0_0_dy(i, t) * Math.Sin(Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t))

                    ' The world box is x from -130 to 1410 (320 * 4 + 130) and y from -60 to 780
                    ' (136 * 4 + 236). Reaching any edge parks the shot.
                    If Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) <= -130 Or Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) >= (320 * 4) + 130 Or Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) <= -60 Or Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) >= (136 * 4) + 236 Then

                        'ワールド外
                        Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) = 3830

                        Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) = 355

                        Me.ch_Teki1_1_U_V1_Val2_0_0_dx(i, t) = 0
                        Me.ch_Teki1_1_U_V1_Val2_0_0_dy(i, t) = 0

                        ' Clearing the flag frees the slot, so Put can launch it again. dr and drt
                        ' are left as they are, and Put resets them on the next launch.
                        Me.ch_Teki1_1_U_V1_Val2_0_0_active(i, t) = 0
                    End If

                    ' The hit test also runs on the frame a shot is parked, because 3830 is
                    ' positive.
                    If Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) > 0 Then

                        ' The test runs when the player is active or has not already been hit. If
                        ' either condition is true, the box check below can still set BonBon.
                        If Me.ch_Jiki1_1_Active = 1 Or Me.ch_Jiki1_1_BonBon = 0 Then

                            ' The hit box tests only the shot's centre point: x from Px + 20 to Px
                            ' + 50, and y from Py + 30 to Py + 70. For example, with the player at
                            ' (100, 200), a shot at (130, 250) hits.
                            If Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) >= ch_Jiki1_1_Px + 20 And Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) <= ch_Jiki1_1_Px + 50 Then

                                If Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) >= ch_Jiki1_1_Py + 30 And Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) <= ch_Jiki1_1_Py + 70 Then

                                    Me.ch_Jiki1_1_BonBon = 1

                                End If

                            End If
                        End If

                    End If


                End If
            Next
        Next i

    End Sub


    ''' <summary>
    ''' Draws active Val2 shots in the same way as the Val1 drawer: rotation about the shot's
    ''' centre, with a new Graphics and Matrix for each shot. Only enemies 28 and 34 to 38 have
    ''' sprites.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then


            Dim i As Integer


            For i = 28 To 28
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val2_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val2_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        ' With dr = PI this gives 360 degrees, so the sprite appears unrotated
                        ' while the shot flies straight left. As Move turns the shot, the sprite
                        ' rotates with it.
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i = 28 Then

                            ' The 46x16 sprite is centred with offsets (23, 8).
                            g.DrawImage(Me.PicSt3_Sfs1_4_Val02.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) - 23, Integer), CType(Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) - 8, Integer)), New Size(46, 16)), New Rectangle(New Point(0, 0), New Size(46, 16)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i


            For i = 34 To 38
                For t As Integer = 0 To ch_Teki1_1_U_V1_Val2_0_0_MAX
                    If Me.ch_Teki1_1_U_V1_Val2_0_0_active(i, t) = 1 Then
                        Dim MyMatrix As New Drawing2D.Matrix()
                        MyMatrix.RotateAt(CType(180 + Me.ch_Teki1_1_U_V1_Val2_0_0_dr(i, t) * 180 / Math.PI, Integer), New Point(CType(Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t), Integer), CType(Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t), Integer)))
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = MyMatrix

                        If i >= 34 And i <= 38 Then

                            ' The 46x20 sprite is centred with offsets (23, 10).
                            g.DrawImage(Me.PicSt3_S03_Robo0_2_Val00.Image, New Rectangle(New Point(CType(Me.ch_Teki1_1_U_V1_Val2_0_0_x(i, t) - 23, Integer), CType(Me.ch_Teki1_1_U_V1_Val2_0_0_y(i, t) - 10, Integer)), New Size(46, 20)), New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        MyMatrix.Dispose()


                    End If
                Next
            Next i

        End If

    End Sub



    ''' <summary>
    ''' Parks and deactivates every Val3 slot and zeroes each enemy's Val3 counter. It mirrors the
    ''' Val2 reset.
    ''' </summary>
    Private Sub InitTeki1_1_U_V1_Val3_0_0()
        Dim i, t As Integer

        For i = 0 To ch_Teki1_1_MAX
            For t = 0 To ch_Teki1_1_U_V1_Val3_0_0_MAX
                Me.ch_Teki1_1_U_V1_Val3_0_0_x(i, t) = 3830.0
                Me.ch_Teki1_1_U_V1_Val3_0_0_y(i, t) = 355.0
                Me.ch_Teki1_1_U_V1_Val3_0_0_dx(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_dy(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_dr(i, t) = 0.0
                Me.ch_Teki1_1_U_V1_Val3_0_0_drt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_acnt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_stf(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_bonbon(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_bonbon_cnt(i, t) = 0
                Me.ch_Teki1_1_U_V1_Val3_0_0_active(i, t) = 0

            Next
            Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Works like the Val2 launcher, but from different spawn offsets. Active slots are skipped,
    ''' and enemies other than 28 and 34 to 38 keep their previous position.
    ''' </summary>
    Private Sub PutTeki1_1_U_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If Me.ch_Teki1_1_U_V1_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then

                If Kazu0 = 28 Then
                    ' The x offsets sum to -267, and the y offsets on the next line sum to -131.
                    ' Enemy 28's Val3 shot therefore starts at (Px - 267, Py - 131).
                    Me.ch_Teki1_1_U_V1_Val3_0_0_x(Kazu0, Kazu1) = (Me.ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 133 + 13 + 46)
                    Me.ch_Teki1_1_U_V1_Val3_0_0_y(Kazu0, Kazu1) = (Me.ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 - 56 + 23 + 13)
                End If

                If Kazu0 >= 34 And Kazu0 <= 38 Then ' ロボ

                    ' The constants sum to +90, which is 17 pixels further right than the Val2
                    ' spawn. The Rt1_6 and Rt1_7 terms shift it by 3 pixels per unit.
                    Me.ch_Teki1_1_U_V1_Val3_0_0_x(Kazu0, Kazu1) = (Me.ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 + 42 + 81 - 3 * Me.ch_Teki1_1_Rt1_6(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_7(Kazu0) + 17)
                    ' The constants sum to -240. For example, with Rt1_2 to Rt1_5 all at zero, the
                    ' shot starts at Py - 240.
                    Me.ch_Teki1_1_U_V1_Val3_0_0_y(Kazu0, Kazu1) = (Me.ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 29 - 80 - 10 - 3 * Me.ch_Teki1_1_Rt1_2(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_3(Kazu0) + 3 * Me.ch_Teki1_1_Rt1_4(Kazu0) - 3 * Me.ch_Teki1_1_Rt1_5(Kazu0) + 19 + 3)

                End If

            End If

            ' Slots 0 to 19 leave at speed 10, heading left.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                Me.ch_Teki1_1_U_V1_Val3_0_0_dx(Kazu0, Kazu1) = 10
                Me.ch_Teki1_1_U_V1_Val3_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                Me.ch_Teki1_1_U_V1_Val3_0_0_dr(Kazu0, Kazu1) = Math.PI
            End If

            Me.ch_Teki1_1_U_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0

            Me.ch_Teki1_1_U_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            Me.ch_Teki1_1_U_V1_Val3_0_0_stf(Kazu0, Kazu1) = 1
            Me.ch_Teki1_1_U_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            Me.ch_Teki1_1_U_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            Me.ch_Teki1_1_U_V1_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Launches slot i when the Val3 counter equals 4 * i. For example, slot 5 fires at count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_U_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(Kazu0) = 1 * i + 3 * i Then
            Call PutTeki1_1_U_V1_Val3_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' Launches slot i when the Val3 counter equals 5 * i.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_U_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(Kazu0) = 5 * i Then
            Call PutTeki1_1_U_V1_Val3_0_0(Kazu0, i)
        End If
    End Sub

    ''' <summary>
    ''' This is the Val3 launch schedule, with the same 95-frame cycle as Val2. Since it has its own
    ''' counter, the two groups time independently even for the same enemy.
    ''' </summary>
    Private Sub SetTeki1_1_U_V1_Val3_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer

        If Me.m_Back_No >= 1 And Me.m_Back_No <= 7 Then

            Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(Kazu0) += 1


            If Kazu0 = 28 Or (Kazu0 >= 34 And Kazu0 <= 38) Then

                ' The counter has already been incremented, so the counts checked are 1 to 95 and
                ' slots 1 to 19 fire at multiples of 5.
                For i = 0 To 19
                    Call SetPtn5Teki1_1_U_V1_Val3_0_0(Kazu0, i)
                Next i

                ' The reset comes after the loop, so the launch at count 95 still happens in that
                ' frame.
                If Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(Kazu0) >= 95 Then

                    Me.ch_Teki1_1_U_V1_Val3_0_0_cnt(Kazu0) = 0

                End If

            End If


        End If

    End Sub

End Class
