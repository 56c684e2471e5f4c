' Runs three kinds of enemy shots kept in parallel arrays indexed by enemy number and shot slot.
' Each kind has an initializer that parks every slot, a Put routine that fills a free slot with a
' start point derived from its enemy's coordinates, and schedule routines that call Put when a
' per-enemy counter reaches set values. Move routines advance active shots along their angle, park
' shots that leave the play area and set ch_Jiki1_1_BonBon when a shot lies in a box around the
' player. Draw routines paint each active shot as a sprite rotated by its angle onto the bitmap
' passed in. The active flag connects them: Put fills only slots whose flag is 0, and Init and
' Move set it back to 0; most steps also require m_Back_No between 1 and 7.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Teki1_1_Bw_D_V1_Val2_0_0"
    ''' <summary>
    ''' Resets every slot of every enemy to the parked, inactive state and zeroes each enemy's
    ''' schedule counter, so Set starts its cycle from the beginning and Move and Draw see no stale
    ''' active slots.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_D_V1_Val2_0_0()
        For chara_Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For chara_Kazu1 As Integer = 0 To ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX
                ' These parking coordinates are the same values Move writes when it retires a
                ' shot, and x = 3830 is outside the x range Move keeps.
                ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) = 3830
                ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) = 355
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val2_0_0_active(chara_Kazu0, chara_Kazu1) = 0
            Next chara_Kazu1
            ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(chara_Kazu0) = 0
        Next chara_Kazu0
    End Sub


    ''' <summary>
    ''' Acts only on a free slot, so a shot still in flight is never restarted. A start point is
    ''' written only for enemy 28 while m_Back_No is 1 to 7; in any other case the slot keeps its
    ''' parked coordinates.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 28 Then
                    ' The offsets sum to -39, so x = Px - 18 * Rt1_4 - 39; each unit of Rt1_4
                    ' moves the start 18 pixels left.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0) + 225
                    ' The offsets sum to 141, so y = Py + 141.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 23 + 160
                End If
            End If
            ' Speed is 12 per axis. dr starts at 0, but Move replaces it with 40 degrees on the
            ' first step, because it increments drt before testing it.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Set last, after every other field is ready, so Move and Draw pick up a fully
            ' initialized shot.
            ch_Teki1_1_Bw_D_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Slot ie1 launches when the counter equals 5 + 5 * ie1, which is 5, 10, ... 100 for slots 0
    ''' to 19. For example, a count of 35 launches slot 6.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V1_Val2_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Only enemy 28 runs this schedule. The counter is incremented before the launch checks, so
    ''' the first call after Init sees 1.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_D_V1_Val2_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 28 Then
                ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) += 1
                For ie1 As Integer = 0 To 19
                    Set_Put1_Teki1_1_Bw_D_V1_Val2_0_0(Kazu0, ie1)
                Next ie1
                ' The wrap check runs after the launches, so counts 1 through 200 are all seen.
                ' Slots are scheduled only up to 100, so each 200-call cycle fires 20 shots and
                ' then stays quiet for 100 calls.
                If ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Advances every active shot of this kind, but the steering below applies only to enemy 28
    ''' while m_Back_No is 1 to 7.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_D_V1_Val2_0_0()
        For chara_Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For chara_Kazu1 As Integer = 0 To ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX
                If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(chara_Kazu0, chara_Kazu1) = 1 Then
                    If (m_Back_No >= 1 And m_Back_No <= 7) Then
                        If chara_Kazu0 = 28 Then
                            ' Angle schedule: for drt 1 to 3, dr is 40 degrees; for drt 4 to 17 it
                            ' gains 10 degrees per call, reaching 180 degrees after 14 steps; for
                            ' drt 18 to 400 it gains 0.4 degrees per call, ending near 333.2
                            ' degrees. At 401 drt returns to 0, so the next call snaps dr back to
                            ' 40 degrees.
                            ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1) = 0.6981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) <= 17 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1) += 0.17453292519943295
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) >= 18 And ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1) += 0.006981317007977318
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val2_0_0_drt(chara_Kazu0, chara_Kazu1) = 0
                            End If
                        End If
                    End If
                    ' dx and dy are both 12, so each call moves the shot 12 pixels in direction
                    ' dr. For example, dr = pi changes x by -12 and y by about 0.
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(chara_Kazu0, chara_Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1))
                    ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) += ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(chara_Kazu0, chara_Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1))
                    ' Any shot outside these bounds is parked and freed for Put to reuse. The
                    ' allowed y range is much taller than the x range.
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) <= -60 Or ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) >= 1340 Or ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) <= -600 Or ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) = 3830
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) = 355
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_dx(chara_Kazu0, chara_Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_dy(chara_Kazu0, chara_Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val2_0_0_active(chara_Kazu0, chara_Kazu1) = 0
                    End If
                    ' A hit needs the shot's point inside a box 40 wide and 20 tall, offset (30,
                    ' 20) from the player's position. It then sets ch_Jiki1_1_BonBon to 1, and the
                    ' shot stays active.
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next chara_Kazu1
        Next chara_Kazu0
    End Sub


    ''' <summary>
    ''' The enemy loop is fixed at 28. A new Graphics and Matrix are made for each active shot and
    ''' disposed after its draw.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_D_V1_Val2_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For chara_Kazu0 As Integer = 28 To 28
                For chara_Kazu1 As Integer = 0 To ch_Teki1_1_Bw_D_V1_Val2_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val2_0_0_active(chara_Kazu0, chara_Kazu1) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        ' Rotates by 180 degrees plus dr converted to degrees, rounded to a whole
                        ' degree by CType, about the shot's centre. For example, dr = pi gives 360
                        ' degrees, which draws the sprite unrotated.
                        matrix.RotateAt(CType(180 + ch_Teki1_1_Bw_D_V1_Val2_0_0_dr(chara_Kazu0, chara_Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1), Integer), CType(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1), Integer)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If chara_Kazu0 = 28 Then
                            ' The 50 by 18 source image is drawn centred on the shot point by
                            ' offsetting it 25 left and 9 up.
                            g.DrawImage(PicSt3_Sfs1_0_Val05.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_Bw_D_V1_Val2_0_0_x(chara_Kazu0, chara_Kazu1) - 25, Integer), CType(ch_Teki1_1_Bw_D_V1_Val2_0_0_y(chara_Kazu0, chara_Kazu1) - 9, Integer)), New Size(50, 18)), New System.Drawing.Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next chara_Kazu1
            Next chara_Kazu0
        End If
    End Sub

#End Region


#Region "Teki1_1_C_V1_Val0_0_0"
    ''' <summary>
    ''' Same reset as the other kinds: parks every slot, clears its motion and state fields and
    ''' zeroes each enemy's counter.
    ''' </summary>
    Private Sub InitTeki1_1_C_V1_Val0_0_0()
        For chara_Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For chara_Kazu1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) = 3830
                ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) = 355
                ch_Teki1_1_C_V1_Val0_0_0_dx(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dy(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dr(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_drt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_acnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_stf(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_C_V1_Val0_0_0_active(chara_Kazu0, chara_Kazu1) = 0
            Next chara_Kazu1
            ch_Teki1_1_C_V1_Val0_0_0_cnt(chara_Kazu0) = 0
        Next chara_Kazu0
    End Sub


    ''' <summary>
    ''' Mr1_1 is read as degrees; 180 is added and the sum is converted to radians. That angle sets
    ''' both the start offset and the heading. For example, Mr1_1 = 0 gives pi, so the shot starts
    ''' at (Px + 15, Py + 30) and heads left.
    ''' </summary>
    Private Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 8 Then
                If Kazu0 >= 0 And Kazu0 <= 8 Then
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 15 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 30 + 15 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
                ' Enemies 9 to 18 aim by Mr1_1 only while Px is between -200 and 880. Outside that
                ' range they fire straight left from (Px + 15, Py + 30).
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    If ch_Teki1_1_Px(Kazu0) >= -200 And ch_Teki1_1_Px(Kazu0) <= 880 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 15 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 30 + 15 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                        If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                    Else
                        ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 30 + 15 * Math.Cos(Math.PI)
                        ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 30 + 15 * Math.Sin(Math.PI)
                        If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                    End If
                End If
                ' Enemies 22 to 27 spawn 200 pixels out from (Px + 15, Py + 15) along the firing
                ' direction, not 15 pixels.
                If Kazu0 >= 22 And Kazu0 <= 27 Then
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 200 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 200 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = (180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180
                End If
            End If
            ' Speed is 9 per axis. Speed and heading are written only for slots 0 to 19, the only
            ' slots the schedule below requests.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
            End If
            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ' Enemies 19 to 21 match none of the groups above and so keep parked coordinates. Set
            ' never calls Put for them.
            ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Slot i launches when the enemy's counter equals 5 * i. For example, a count of 45 launches
    ''' slot 9.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub


    ''' <summary>
    ''' The counter advances for any enemy while m_Back_No is 1 to 7. Launches and the wrap at 95
    ''' apply only to enemies 0 to 18 and 22 to 27.
    ''' </summary>
    Private Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) += 1
            If (Kazu0 >= 0 And Kazu0 <= 18) Or (Kazu0 >= 22 And Kazu0 <= 27) Then
                For i As Integer = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, i)
                Next i
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Shots of this kind fly straight, with no steering step. They retire outside x -130 to 1410
    ''' or y -60 to 780, a different box from the curving kind.
    ''' </summary>
    Private Sub MoveTeki1_1_C_V1_Val0_0_0()
        For chara_Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For chara_Kazu1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                If ch_Teki1_1_C_V1_Val0_0_0_active(chara_Kazu0, chara_Kazu1) = 1 Then
                    ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) += ch_Teki1_1_C_V1_Val0_0_0_dx(chara_Kazu0, chara_Kazu1) * Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(chara_Kazu0, chara_Kazu1))
                    ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) += ch_Teki1_1_C_V1_Val0_0_0_dy(chara_Kazu0, chara_Kazu1) * Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(chara_Kazu0, chara_Kazu1))
                    If ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) <= -130 Or ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) >= 1410 Or ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) <= -60 Or ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) >= 780 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) = 3830
                        ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) = 355
                        ch_Teki1_1_C_V1_Val0_0_0_dx(chara_Kazu0, chara_Kazu1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(chara_Kazu0, chara_Kazu1) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(chara_Kazu0, chara_Kazu1) = 0
                    End If
                    ' Hit box is 30 wide and 40 tall, offset (20, 30) from the player's position.
                    ' A hit sets ch_Jiki1_1_BonBon and leaves the shot active.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) <= ch_Jiki1_1_Px + 50 Then

                                If ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next chara_Kazu1
        Next chara_Kazu0
    End Sub


    ''' <summary>
    ''' Draws enemies 0 to 27 only. Enemies 19 to 21 match no sprite branch, so their active slots
    ''' draw nothing even though a Graphics is created for them.
    ''' </summary>
    Private Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For chara_Kazu0 As Integer = 0 To 27
                For chara_Kazu1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                    If ch_Teki1_1_C_V1_Val0_0_0_active(chara_Kazu0, chara_Kazu1) = 1 Then
                        Dim g As System.Drawing.Graphics
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CType(180 + ch_Teki1_1_C_V1_Val0_0_0_dr(chara_Kazu0, chara_Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1), Integer), CType(ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1), Integer)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' Small 36 by 12 sprite, centred by offsetting 18 and 6. The same image
                        ' and size are used for enemies 22 to 27 below.
                        If chara_Kazu0 >= 0 And chara_Kazu0 <= 2 Then g.DrawImage(PicZak3y_Val01.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) - 18, Integer), CType(ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) - 6, Integer)), New Size(36, 12)), New System.Drawing.Rectangle(New Point(0, 0), New Size(36, 12)), GraphicsUnit.Pixel)
                        ' Enemies 3 to 18 use the large 80 by 140 sprite, centred by offsetting 40
                        ' and 70. This group includes 3 to 8, which Put starts exactly like 0 to
                        ' 2.
                        If chara_Kazu0 >= 3 And chara_Kazu0 <= 18 Then g.DrawImage(PicZak3y_Val02.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) - 40, Integer), CType(ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) - 70, Integer)), New Size(80, 140)), New System.Drawing.Rectangle(New Point(0, 0), New Size(80, 140)), GraphicsUnit.Pixel)
                        If chara_Kazu0 >= 22 And chara_Kazu0 <= 27 Then g.DrawImage(PicZak3y_Val01.Image, New System.Drawing.Rectangle(New Point(CType(ch_Teki1_1_C_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) - 18, Integer), CType(ch_Teki1_1_C_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) - 6, Integer)), New Size(36, 12)), New System.Drawing.Rectangle(New Point(0, 0), New Size(36, 12)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next chara_Kazu1
            Next chara_Kazu0
        End If
    End Sub
#End Region


#Region "Teki1_1_U_V1_Val0_0_0"
    ''' <summary>
    ''' Same reset pattern: parks every slot and zeroes each enemy's counter.
    ''' </summary>
    Private Sub InitTeki1_1_U_V1_Val0_0_0()
        For chara_Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For chara_Kazu1 As Integer = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX
                ch_Teki1_1_U_V1_Val0_0_0_x(chara_Kazu0, chara_Kazu1) = 3830
                ch_Teki1_1_U_V1_Val0_0_0_y(chara_Kazu0, chara_Kazu1) = 355
                ch_Teki1_1_U_V1_Val0_0_0_dx(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dy(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dr(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_drt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_acnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_stf(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(chara_Kazu0, chara_Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_active(chara_Kazu0, chara_Kazu1) = 0
            Next chara_Kazu1
            ch_Teki1_1_U_V1_Val0_0_0_cnt(chara_Kazu0) = 0
        Next chara_Kazu0
    End Sub


    ''' <summary>
    ''' Each enemy group has its own start point, built from Px, Py and animation-like terms such as
    ''' Rt1_x and Rtk1_2. Enemies in no listed group keep parked coordinates.
    ''' </summary>
    Private Sub PutTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    ' Sums to x = Px - 5 and y = Py - 10.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 20
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 25
                End If
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15
                    ' Sums to x = Px - 15 and y = Py + 13 + 4 * (Rt1_6 - Rt1_7).
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 4 * ch_Teki1_1_Rt1_6(Kazu0) - 4 * ch_Teki1_1_Rt1_7(Kazu0) + 28
                End If
                If Kazu0 = 28 Then
                    ' The offsets sum to -255 and 40: x = Px - 18 * Rt1_4 - 255, y = Py + 40.
                    ' Compared with enemy 28's curving shot, this starts 216 pixels left and 101
                    ' higher.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0) + 9
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 23 + 59
                End If
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ' Sums to x = Px + 49 and y = Py - 71 - 4 * Rt1_2.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 46 + 18
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 71 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 15
                End If
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ' Sums to x = Px + Rtk1_2 - 249 and y = Py - Rtk1_2 - 118. A larger Rtk1_2
                    ' moves the start right and up by equal amounts.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 - 21 - 129 + ch_Teki1_1_Rtk1_2(Kazu0) + 48
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 22 + 45 - ch_Teki1_1_Rtk1_2(Kazu0) + 11
                End If
                If Kazu0 >= 39 And Kazu0 <= 42 Then
                    ' Sums to x = Px - 89 + 5 * (Rt1_6 - Rt1_7) and y = Py + 29 + 4 * (Rt1_3 +
                    ' Rt1_4 - Rt1_2 - Rt1_5).
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 99 + 5 * ch_Teki1_1_Rt1_6(Kazu0) - 5 * ch_Teki1_1_Rt1_7(Kazu0) + 25
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) - 4 * ch_Teki1_1_Rt1_5(Kazu0) + 7
                End If
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ' Sums to x = Px - 384 and y = Py - 41.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39 - 31 - 85 - 88 + 33
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 45 + 35 - 46 + 10
                End If
            End If
            ' Speed is 10 per axis with heading pi. Under the cosine and sine stepping used by the
            ' other kinds' Move routines, that points straight left.
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    Private Sub SetPtn1Teki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' i + 3 * i is 4 * i, so slots launch at counts 0, 4, ... 76. For example, a count of 12
        ' launches slot 3.
        If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_U_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub


    Private Sub SetPtn5Teki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' Uses the same counter and slots as SetPtn1 but spaces launches every 5 counts (0, 5, ...
        ' 95), so the spacing depends on which of the two a caller uses.
        If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_U_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub


#End Region

End Class
