' Simulates and draws pools of enemy shots for a game on a Windows Form, with every pool kept as
' parallel two-dimensional Form arrays indexed by emitter number and slot: position, per-axis
' speed, heading in radians and an active flag. An Init routine parks every slot of a pool at
' (3830, 355), marks it inactive and zeroes the per-emitter counters. Each frame, a Set routine
' advances an emitter's counter and, through Set_Put1, calls Put to launch the slot whose turn has
' come. Move steers and advances active shots, retires those leaving the bounds, and sets
' ch_Jiki1_1_BonBon when a shot enters a box offset from the player position; Draw paints each
' active shot rotated about its own centre. Spawning, steering and drawing run only while
' m_Back_No is 1 to 7.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Advances every active V18_108 shot by one frame. Shots fly straight, because dr is never
    ''' changed here.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_T_Val3_0_0()
        Dim Kazu_No As Integer
        Dim i As Integer
        For Kazu_No = 0 To ch_Teki1_1_MAX
            For i = 0 To ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX
                If ch_Teki1_1_V18_108_En_T_Val3_0_0_active(Kazu_No, i) = 1 Then
                    ' x and y use separate speeds, dx with cos(dr) and dy with sin(dr), so unequal
                    ' dx and dy stretch the path. For example, dx = dy = 8 and dr = π/2 add about
                    ' 0 to x and 8 to y.
                    ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) = ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) + ch_Teki1_1_V18_108_En_T_Val3_0_0_dx(Kazu_No, i) * Math.Cos(ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu_No, i))
                    ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) = ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) + ch_Teki1_1_V18_108_En_T_Val3_0_0_dy(Kazu_No, i) * Math.Sin(ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu_No, i))
                    ' A shot is retired once x leaves (-60, 1340) or y leaves (-60, 780). Both
                    ' ends are inclusive, so x = 1340 already counts as out.
                    If ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) <= -60 _
                            Or ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) >= 1340 _
                            Or ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) <= -60 _
                            Or ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) >= 780 Then
                        ' Parking uses the same position the Init routines use. The collision test
                        ' below still runs on this frame with the parked coordinates.
                        ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) = 3830
                        ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) = 355
                        ch_Teki1_1_V18_108_En_T_Val3_0_0_dx(Kazu_No, i) = 0
                        ch_Teki1_1_V18_108_En_T_Val3_0_0_dy(Kazu_No, i) = 0
                        ch_Teki1_1_V18_108_En_T_Val3_0_0_active(Kazu_No, i) = 0
                    End If
                    ' Only shots with positive x are tested against the player.
                    If ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) > 0 _
                            Then
                        ' The test runs while the player is active or not yet flagged as hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px+20 to Px+50 and y from Py+30 to Py+70,
                            ' inclusive. With Px = 100 and Py = 200, a shot at (130, 250) hits.
                            ' Hitting only sets the flag, and the shot stays active.
                            If (ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        Next Kazu_No
    End Sub
    ''' <summary>
    ''' Paints active V18_108 shots onto the given bitmap. The outer loop runs once, for emitter
    ''' ch_Teki1_1_MAX only.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_T_Val3_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim tf As Drawing2D.Matrix
        Dim Kazu_No As Integer
        Dim i As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu_No = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For i = 0 To ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val3_0_0_active(Kazu_No, i) = 1 Then
                        tf = New Drawing2D.Matrix()
                        ' The angle is (135 + dr) multiplied by 180/π and truncated by CInt. With
                        ' dr = 0 that gives about 7734.9, which becomes 7735 degrees, the same
                        ' turn as 175 degrees. RotateAt pivots on the shot's position, so the
                        ' sprite turns in place.
                        tf.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu_No, i)) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i)), CInt(ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i))))
                        ' A fresh Graphics is made per shot so that its transform affects only
                        ' this sprite. Both it and the matrix are disposed right after drawing.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = tf
                        ' The destination is 48×16, centred on (x, y) with its top-left at (x−24,
                        ' y−8). The source is the image's top-left 48×16 pixels.
                        g.DrawImage(PicSt3_J03_Robo00_Val11.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu_No, i) - 48 / 2), CInt(ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu_No, i) - 16 / 2)), New Size(48, 16)), New Rectangle(New Point(0, 0), New Size(48, 16)), GraphicsUnit.Pixel)
                        g.Dispose()
                        tf.Dispose()
                    End If
                Next i
            Next Kazu_No
        End If
    End Sub

    ''' <summary>
    ''' Resets the whole Val0 pool, covering every emitter 0..ch_Teki1_1_MAX and every slot.
    ''' Counters restart at 0, so the first launch after this comes on the fifth Set call.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V1_Val0_0_0()
        Dim Kazu_No As Integer
        Dim i As Integer
        For Kazu_No = 0 To ch_Teki1_1_MAX
            For i = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) = 3830
                ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) = 355
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 0
            Next i
            ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu_No) = 0
        Next Kazu_No
    End Sub
    ''' <summary>
    ''' Launches one Val0 slot. An already active slot is left alone, so a shot in flight is never
    ''' relaunched.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V1_Val0_0_0( _
            ByVal Kazu0 As Integer, _
            ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Emitters 9 to 18 fire from the emitter position plus (45, −15).
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 30
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 - 30
                End If
                ' Emitter 19 fires from (Px+273, Py−21).
                If Kazu0 = 19 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 + 64 + 260
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 + 62 - 29
                End If
                ' Emitters 20 and 21 fire from Px+106 on x. On y the start is Py − 39, then 4 ×
                ' Rt1_4 is subtracted and 4 × Rt1_5 is added.
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 41 + 80
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(Kazu0) _
                                                                                            + 4 * ch_Teki1_1_Rt1_5(Kazu0)
                End If
                ' The terms reduce to x = Px + 191 + 5 × Rt1_2 and y = Py − 341 + 25 × Rt1_3.
                If Kazu0 = 28 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 196 - 50 + 5 * ch_Teki1_1_Rt1_2(Kazu0) + 160
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 250 + 25 * ch_Teki1_1_Rt1_3(Kazu0)
                End If
                ' The terms reduce to x = Px + 111 and y = Py − 86 − 4 × Rt1_2.
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 46 + 80
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 71 - 4 * ch_Teki1_1_Rt1_2(Kazu0)
                End If
                ' The terms reduce to x = Px + 154 − 3 × Rt1_6 + 3 × Rt1_7 and y = Py − 242 − 3 ×
                ' Rt1_2 + 3 × Rt1_3 + 3 × Rt1_4 − 3 × Rt1_5.
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 + 42 + 81 - 3 * ch_Teki1_1_Rt1_6(Kazu0) + 3 * ch_Teki1_1_Rt1_7(Kazu0) + 81
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 29 - 80 - 10 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 3 * ch_Teki1_1_Rt1_4(Kazu0) - 3 * ch_Teki1_1_Rt1_5(Kazu0) + 20
                End If
                If Kazu0 >= 39 And Kazu0 <= 42 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15
                End If
                ' The terms reduce to x = Px + 246 − 15 × Rt1_4 − 15 × Rt1_6 and y = Py − 79 + 13
                ' × Rt1_3.
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 + 40 - 15 * ch_Teki1_1_Rt1_4(Kazu0) - 15 * ch_Teki1_1_Rt1_6(Kazu0) + 251
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 22 + 13 * ch_Teki1_1_Rt1_3(Kazu0) + 14
                End If
            End If
            ' The rest runs even when no position branch matched, for example when m_Back_No is
            ' outside 1..7. The slot is then activated at its old position, usually the parked
            ' (3830, 355), and Move retires it on the next frame since 3830 ≥ 1340.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
            ' Equal speeds of 12 mean each frame moves the shot 12 pixels along its heading.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The active flag is set last, after every other field has its launch value.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Slot ie1 fires when the counter equals 5 + 5 × ie1. Slot 0 fires at count 5 and slot 19 at
    ''' count 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Called per emitter to pace launches, and only emitters 9..21, 28..30 and 34..45 count or
    ''' fire.
    ''' </summary>
    Private Sub SetTeki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If (Kazu0 >= 9 And Kazu0 <= 21) Or
                    (Kazu0 = 28 Or Kazu0 = 29 Or Kazu0 = 30) Or
                    (Kazu0 >= 34 And Kazu0 <= 38) Or
                    (Kazu0 >= 39 And Kazu0 <= 45) Then
                ' The counter is incremented before the slots are checked, so count 5 is reached
                ' on the fifth call.
                ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) += 1
                ' Slots 0 to 19 are checked regardless of ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX, so the
                ' pool arrays need at least 20 slots per emitter.
                For i = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0, i)
                Next i
                ' Counting 1..199 and then resetting gives a 200-call cycle. Twenty shots go out
                ' every 5 calls from count 5 to 100, followed by 100 quiet calls.
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steers, then moves every active Val0 shot one frame. drt is a per-shot frame count that
    ''' drives the heading schedule.
    ''' </summary>
    Private Sub MoveTeki1_1_Bw_U_V1_Val0_0_0()
        Dim Kazu_No As Integer
        Dim i As Integer
        For Kazu_No = 0 To ch_Teki1_1_MAX
            For i = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' The listed emitters are the same set that SetTeki1_1_Bw_U_V1_Val0_0_0
                        ' launches from. Shots of other emitters keep their heading.
                        If (Kazu_No >= 9 And Kazu_No <= 18) Or
                                Kazu_No = 19 Or
                                (Kazu_No = 20 Or Kazu_No = 21) Or
                                (Kazu_No = 28 Or Kazu_No = 29 Or Kazu_No = 30) Or
                                (Kazu_No >= 34 And Kazu_No <= 38) Or
                                (Kazu_No >= 39 And Kazu_No <= 42) Or
                                (Kazu_No >= 43 And Kazu_No <= 45) Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) += 1
                            ' On frames 1 to 3 the heading is held at 320°. With speed 12 that
                            ' moves x by about +9.2 and y by about −7.7 per frame, and y shrinks
                            ' upward in GDI+.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) = 320 * Math.PI / 180
                            End If
                            ' On frames 4 to 17 the heading turns 10° per frame, reaching 320 −
                            ' 140 = 180° on frame 17, which is straight left.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) <= 17 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) -= 10 * Math.PI / 180
                            End If
                            ' On frames 18 to 400 the heading turns 0.4° per frame, 383 × 0.4 =
                            ' 153.2° in all, ending at 26.8°.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) >= 18 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) -= 0.4 * Math.PI / 180
                            End If
                            ' On frame 401 the count resets with no turn that frame. The next
                            ' frame snaps the heading back to 320°.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu_No, i) = 0
                            End If
                        End If
                    End If
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) = ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) + ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu_No, i) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i))
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) = ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) + ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu_No, i) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i))
                    ' x has the same limits as the V18_108 shots, but y allows −600 to 1320. This
                    ' lets the curving path leave the screen vertically and still come back.
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) <= -60 _
                            Or ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) >= 1340 _
                            Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) <= -600 _
                            Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) >= 1320 Then
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) = 3830
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) = 355
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu_No, i) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu_No, i) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 0
                    End If
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) > 0 _
                            Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' This pool's hit box is x from Px+30 to Px+70 and y from Py+20 to
                            ' Py+40, inclusive, which differs from the V18_108 box.
                            If (ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) >= ch_Jiki1_1_Px + 30) And (ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) <= ch_Jiki1_1_Px + 70) Then
                                If (ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) >= ch_Jiki1_1_Py + 20) And (ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) <= ch_Jiki1_1_Py + 40) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next i
        Next Kazu_No
    End Sub
    ''' <summary>
    ''' Draws the Val0 pool in three emitter groups, 9..21, 28..30 and 34..45. Each group picks its
    ''' sprite image and size by emitter number.
    ''' </summary>
    Private Sub DrawTeki1_1_Bw_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim tf As Drawing2D.Matrix
        Dim Kazu_No As Integer
        Dim i As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu_No = 9 To 21
                For i = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 1 Then
                        tf = New Drawing2D.Matrix()
                        ' Here only dr is converted to degrees before 180 is added. For dr = 320°
                        ' in radians the turn is 500°, the same as 140°.
                        tf.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i)), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = tf
                        If Kazu_No >= 9 And Kazu_No <= 18 Then
                            ' Each sprite is centred on (x, y), with its destination size equal to
                            ' the copied source size, so no scaling happens.
                            g.DrawImage(PicZak3y_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 40 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 14 / 2)), New Size(40, 14)), New Rectangle(New Point(0, 0), New Size(40, 14)), GraphicsUnit.Pixel)
                        End If
                        If Kazu_No = 19 Then
                            ' (3 × 20 − 4) equals the 56-pixel width used for the rectangle's
                            ' size.
                            g.DrawImage(PicSt3_Sfs0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - (3 * 20 - 4) / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 18 / 2)), New Size(56, 18)), New Rectangle(New Point(0, 0), New Size(56, 18)), GraphicsUnit.Pixel)
                        End If
                        If Kazu_No = 20 Or Kazu_No = 21 Then
                            g.DrawImage(PicSt3_Sfs0_0_Op0_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 46 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 16 / 2)), New Size(46, 16)), New Rectangle(New Point(0, 0), New Size(46, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        tf.Dispose()
                    End If
                Next i
            Next Kazu_No
            ' Emitter 28 and emitters 29 and 30 use different sprites.
            For Kazu_No = 28 To 30
                For i = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 1 Then
                        tf = New Drawing2D.Matrix()
                        tf.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i)), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = tf
                        If Kazu_No = 28 Then
                            g.DrawImage(PicSt3_Sfs1_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - (3 * 20 - 4) / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 18 / 2)), New Size(56, 18)), New Rectangle(New Point(0, 0), New Size(56, 18)), GraphicsUnit.Pixel)
                        End If
                        If Kazu_No = 29 Or Kazu_No = 30 Then
                            g.DrawImage(PicSt3_Sfs1_0_Op1_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 54 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 20 / 2)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        tf.Dispose()
                    End If
                Next i
            Next Kazu_No
            ' Emitters 34 to 45 are split into three sub-ranges, each with its own sprite and
            ' size.
            For Kazu_No = 34 To 45
                For i = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu_No, i) = 1 Then
                        tf = New Drawing2D.Matrix()
                        tf.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu_No, i) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i)), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = tf
                        If Kazu_No >= 34 And Kazu_No <= 38 Then
                            g.DrawImage(PicSt3_S03_Robo0_2_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 46 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 16 / 2)), New Size(46, 16)), New Rectangle(New Point(0, 0), New Size(46, 16)), GraphicsUnit.Pixel)
                        End If
                        If Kazu_No >= 39 And Kazu_No <= 42 Then
                            g.DrawImage(PicSt3_Sfs2_0_Op2_0_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 50 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 22 / 2)), New Size(50, 22)), New Rectangle(New Point(0, 0), New Size(50, 22)), GraphicsUnit.Pixel)
                        End If
                        If Kazu_No >= 43 And Kazu_No <= 45 Then
                            g.DrawImage(PicSt3_Sfs2_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu_No, i) - 54 / 2), CInt(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu_No, i) - 16 / 2)), New Size(54, 16)), New Rectangle(New Point(0, 0), New Size(54, 16)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        tf.Dispose()
                    End If
                Next i
            Next Kazu_No
        End If
    End Sub

    ''' <summary>
    ''' Resets the Val1 pool exactly as the Val0 reset does, parking every slot and zeroing each
    ''' emitter's counter.
    ''' </summary>
    Private Sub InitTeki1_1_Bw_U_V1_Val1_0_0()
        Dim Kazu_No As Integer
        Dim i As Integer
        For Kazu_No = 0 To ch_Teki1_1_MAX
            For i = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX
                ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu_No, i) = 3830
                ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu_No, i) = 355
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu_No, i) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu_No, i) = 0
            Next i
            ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu_No) = 0
        Next Kazu_No
    End Sub
    ''' <summary>
    ''' Launches one Val1 slot with the same rules as the Val0 Put but from different emitters and
    ''' offsets. An active slot is skipped.
    ''' </summary>
    Private Sub PutTeki1_1_Bw_U_V1_Val1_0_0( _
            ByVal Kazu0 As Integer, _
            ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' This reduces to (Px + 118, Py − 150).
                If Kazu0 = 19 Then
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 - 101 + 110 + 160
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 - 21 - 75
                End If
                ' This reduces to (Px + 6, Py − 129).
                If Kazu0 = 28 Then
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 28 + 13 + 80
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 23
                End If
                ' x reduces to Px + 468 − 3 × Rt1_6 + 3 × Rt1_7. y reduces to Py − 317 − 3 × Rt1_2
                ' + 3 × Rt1_3 + 3 × Rt1_4 − 3 × Rt1_5.
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 + 42 + 81 + 49 - 3 * ch_Teki1_1_Rt1_6(Kazu0) + 3 * ch_Teki1_1_Rt1_7(Kazu0) + 346
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 29 - 80 - 10 - 55 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 3 * ch_Teki1_1_Rt1_4(Kazu0) - 3 * ch_Teki1_1_Rt1_5(Kazu0)
                End If
                ' This reduces to (Px + 164, Py − 119).
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 91 + 300
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 - 26 + 22
                End If
            End If
            ' As in the Val0 pool, these launch values are written even when no position branch
            ' matched. An emitter outside the listed ones starts from its old, usually parked,
            ' position.
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
            ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

End Class
