' Runs three groups of shots, each kept in parallel two-dimensional arrays indexed by source slot
' (ie0) and shot slot (ie1): a V7 group that is moved and drawn, a V9 Val0 group that is reset,
' spawned on a timer, moved and drawn, and a V9 Val1 group that is reset, spawned on a timer and
' steered. Every frame, a Set routine raises a per-source counter and calls Put to fill inactive
' slots at fixed counter values. A Move routine then raises each active shot's drt counter and
' uses the MovePtn helper to set its heading from its ie1 band. It advances the position along
' that heading, parks and deactivates shots that leave the play area, and sets ch_Jiki1_1_BonBon
' when a shot overlaps the player's box. Draw routines rotate each sprite about its centre to
' match the heading, and every spawn, steering and draw step only runs while m_Back_No is between
' 1 and 7.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steering happens only for source slots 19, 28, 31–38 and 43–45, and only while m_Back_No is
    ''' 1..7. Movement, the off-screen reset and the hit test run for every active shot in every
    ''' source slot.
    ''' </summary>
    Private Sub MoveTeki1_1_V7_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                If ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Source 19 adds a per-source offset of -150 + 11*Rt1_2 + 4*Rt1_3 degrees
                        ' to each band angle. For example, Rt1_2 = 10 and Rt1_3 = 5 give -150 +
                        ' 110 + 20 = -20, so band 0 turns to 160 degrees instead of 180.
                        If ie0 = 19 Then
                            ' drt is raised before MovePtn is called, so the helper sees a value
                            ' of at least 1 and applies the heading on this same frame.
                            ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(180 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            If ie1 >= 20 And ie1 <= 39 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(188 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            If ie1 >= 40 And ie1 <= 59 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(172 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            If ie1 >= 60 And ie1 <= 79 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(196 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            If ie1 >= 80 And ie1 <= 99 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(164 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            If ie1 >= 100 And ie1 <= 119 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(204 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                            ' The last band runs up to the array maximum, so every slot from 120
                            ' upward steers at 156 + offset. The seven bands fan out from 180 in
                            ' alternating 8-degree steps: 180, 188, 172, 196, 164, 204, 156.
                            If ie1 >= 120 And ie1 <= ch_Teki1_1_V7_Val0_0_0_MAX Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, CInt(156 + (-150 + 11 * ch_Teki1_1_Rt1_2(ie0) + 4 * ch_Teki1_1_Rt1_3(ie0))))
                        End If
                        ' Source 19 is not in this list, so a shot takes at most one of the two
                        ' steering branches per frame. These sources use the bare band angles with
                        ' no per-source offset.
                        If ie0 = 28 Or (ie0 >= 31 And ie0 <= 33) Or (ie0 >= 34 And ie0 <= 38) Or (ie0 >= 43 And ie0 <= 45) Then
                            ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 180)
                            If ie1 >= 20 And ie1 <= 39 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 188)
                            If ie1 >= 40 And ie1 <= 59 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 172)
                            If ie1 >= 60 And ie1 <= 79 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 196)
                            If ie1 >= 80 And ie1 <= 99 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 164)
                            If ie1 >= 100 And ie1 <= 119 Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 204)
                            If ie1 >= 120 And ie1 <= ch_Teki1_1_V7_Val0_0_0_MAX Then Call MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0, ie1, 156)
                        End If
                    End If
                    ' dr is in radians, and dx and dy scale cos and sin separately. For example,
                    ' dr = π with dx = 16 gives an x change of -16 and a y change of about 0.
                    ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V7_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V7_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1))
                    ' The live area is -60 < x < 1340 and -600 < y < 1320. A shot crossing any
                    ' edge is parked at (3830, 355) with zero speed and marked inactive, so its
                    ' slot can be reused by a later spawn.
                    If ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) <= -60 Or
                        ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) >= 1340 Or
                        ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) <= -600 Or
                        ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V7_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V7_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' This test still runs on the frame a shot is parked, using the parked
                    ' coordinates.
                    If ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' VB's Or evaluates both sides. The test proceeds if the player is active
                        ' or has not yet been flagged as hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 pixels wide (Px+30 to Px+70) and 20 pixels tall
                            ' (Py+20 to Py+40), inclusive on both ends. A shot's position is a
                            ' single point.
                            If ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And
                                ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And
                                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' Only the player flag is set here. The shot stays active and
                                    ' keeps flying.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub


    ''' <summary>
    ''' Draws active shots for source slots 19, 28, 31–38 and 43–45, each with its own sprite and
    ''' size. Every sprite is centred on the shot's position by offsetting it by half its width and
    ''' height, then rotated about that centre.
    ''' </summary>
    Private Sub DrawTeki1_1_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0 As Integer
        Dim ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For ie0 = 19 To 19
                For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        ' A fresh Matrix and Graphics are created for each shot and disposed after
                        ' drawing, so no transform carries over from one shot to the next.
                        Dim Mtx1 As New System.Drawing.Drawing2D.Matrix
                        ' The angle is 180 degrees plus the heading converted to degrees, rounded
                        ' by CInt. A heading of π therefore rotates by 360 degrees, which leaves
                        ' the sprite unrotated. The pivot Point takes whole-pixel coordinates.
                        Mtx1.RotateAt(CInt(180 + ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                          New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1),
                                                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx1
                        ' The source rectangle is the image's top-left region at the same size as
                        ' the destination, so the sprite is drawn at 1:1 scale. The -29/-9 offset
                        ' is half of 58×18.
                        g.DrawImage(PicSt3_Sfs0_7_Val01.Image,
                                    New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) - 29, ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) - 9),
                                                  New Size(58, 18)),
                                    New Rectangle(New Point(0, 0),
                                                  New Size(58, 18)),
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        Mtx1.Dispose()
                    End If
                Next ie1
            Next ie0

            ' Source slot 28 uses a 56×18 sprite, centred with a -28/-9 offset.
            For ie0 = 28 To 28
                For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim Mtx1 As New System.Drawing.Drawing2D.Matrix
                        Mtx1.RotateAt(CInt(180 + ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                          New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1),
                                                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx1
                        g.DrawImage(PicSt3_Sfs1_5_Val01.Image,
                                    New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) - 9),
                                                  New Size(56, 18)),
                                    New Rectangle(New Point(0, 0),
                                                  New Size(56, 18)),
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        Mtx1.Dispose()
                    End If
                Next ie1
            Next ie0

            ' Slots 31–38 share one loop but split into two sprites: 44×16 for 31–33 and 56×16 for
            ' 34–38.
            For ie0 = 31 To 38
                For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim Mtx1 As New System.Drawing.Drawing2D.Matrix
                        Mtx1.RotateAt(CInt(180 + ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                          New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1),
                                                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx1
                        If ie0 >= 31 And ie0 <= 33 Then
                            g.DrawImage(PicSt3_J03_Robo00_Val00.Image,
                                        New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) - 22, ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) - 8),
                                                      New Size(44, 16)),
                                        New Rectangle(New Point(0, 0),
                                                      New Size(44, 16)),
                                        GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 34 And ie0 <= 38 Then
                            g.DrawImage(PicSt3_S03_Robo0_6_Val01.Image,
                                        New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) - 8),
                                                      New Size(56, 16)),
                                        New Rectangle(New Point(0, 0),
                                                      New Size(56, 16)),
                                        GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        Mtx1.Dispose()
                    End If
                Next ie1
            Next ie0

            ' Slots 43–45 use a 48×18 sprite, centred with a -24/-9 offset.
            For ie0 = 43 To 45
                For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim Mtx1 As New System.Drawing.Drawing2D.Matrix
                        Mtx1.RotateAt(CInt(180 + ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                          New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1),
                                                    ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx1
                        If ie0 >= 43 And ie0 <= 45 Then
                            g.DrawImage(PicSt3_Sfs2_7_Val01.Image,
                                        New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(ie0, ie1) - 24, ch_Teki1_1_V7_Val0_0_0_y(ie0, ie1) - 9),
                                                      New Size(48, 18)),
                                        New Rectangle(New Point(0, 0),
                                                      New Size(48, 18)),
                                        GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        Mtx1.Dispose()
                    End If
                Next ie1
            Next ie0

        End If
    End Sub


    ''' <summary>
    ''' Puts every V9 Val0 slot into the parked state at (3830, 355), inactive with all counters
    ''' zero, and clears each source's spawn counter. Put only fills inactive slots, so this reset
    ''' is what makes every slot available again.
    ''' </summary>
    Private Sub InitTeki1_1_V9_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
                ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V9_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_V9_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub


    ''' <summary>
    ''' Only an inactive slot is filled, so a shot still in flight is never restarted. The spawn
    ''' position is computed only for source ch_Teki1_1_MAX while m_Back_No is 1..7. Otherwise x and
    ''' y keep whatever the slot already holds, which is the parked point after a reset.
    ''' </summary>
    Private Sub PutTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants sum to -515, so x = Px - 515 + 4*Rt1_10. For example, Rt1_10 =
                    ' 10 gives Px - 475.
                    ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 225 - 73 - 181 + 4 * ch_Teki1_1_Rt1_10(Kazu0) - 256
                    ' The constants sum to -70, so y = Py - 70.
                    ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 36 - 47 + 93 + 30
                End If
            End If

            ' Speed 16 on both axes with heading π makes a new shot move 16 pixels per frame
            ' toward smaller x until MovePtn turns it.
            ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Spawns the single slot ie1 when the source's counter equals 5 + 5*ie1. For example, slot 3
    ''' spawns at count 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Uses the same timing as Set_Put1, but spawns nine slots at once, one in each 20-wide band:
    ''' ie1, 20+ie1, … 160+ie1. For example, at count 5 it fills slots 0, 20, 40, … 160. This
    ''' requires the slot dimension to reach at least 179.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 20 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 40 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 60 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 80 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 100 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 120 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 140 + ie1)
            Call PutTeki1_1_V9_Val0_0_0(Kazu0, 160 + ie1)
        End If
    End Sub


    ''' <summary>
    ''' For counts 5, 10, … 100, exactly one i3 matches 5 + 5*i3, so at most one volley of nine is
    ''' fired per frame. That makes 20 volleys per cycle.
    ''' </summary>
    Private Sub SetTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) += 1
                Dim i3 As Integer
                For i3 = 0 To 19
                    Call Set_Put3_Teki1_1_V9_Val0_0_0(Kazu0, i3)
                Next i3
                ' The counter reaches 200, is checked by the loop (no match), and then wraps to 0
                ' in the same call. Each cycle is therefore 200 frames: volleys on counts 5–100,
                ' then 100 quiet frames.
                If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While drt is 1..300, sets the heading to Suuji1 degrees in radians. For example, 188 gives
    ''' about 3.281. When drt passes 300 it is set back to 0, and Move's increment before the next
    ''' call brings it to 1, so steering resumes on the following frame.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V9_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)


        If ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If


        ' This check comes after the range test, so on the frame drt reaches 301 the heading is
        ' left unchanged.
        If ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Only source slot ch_Teki1_1_MAX is steered, across nine bands. Movement, the off-screen
    ''' reset and the player hit test match the V7 routine.
    ''' </summary>
    Private Sub MoveTeki1_1_V9_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
                If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180)
                            If ie1 >= 20 And ie1 <= 39 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 188)
                            If ie1 >= 40 And ie1 <= 59 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 172)
                            If ie1 >= 60 And ie1 <= 79 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 196)
                            If ie1 >= 80 And ie1 <= 99 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 164)
                            If ie1 >= 100 And ie1 <= 119 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 204)
                            If ie1 >= 120 And ie1 <= ch_Teki1_1_V7_Val0_0_0_MAX Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 156)
                            ' The last two bands extend the alternating fan to ±32 degrees. The
                            ' full set of offsets from 180 is 0, +8, -8, +16, -16, +24, -24, +32,
                            ' -32.
                            If ie1 >= 140 And ie1 <= 159 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 212)
                            If ie1 >= 160 And ie1 <= 179 Then Call MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 148)
                        End If
                    End If
                    ' The position advances by speed times cos/sin of the heading in radians, the
                    ' same as for V7 shots.
                    ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V9_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V9_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1))
                    ' Shots outside -60 < x < 1340 and -600 < y < 1320 are parked at (3830, 355),
                    ' stopped and freed for reuse.
                    If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) <= -60 Or
                        ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) >= 1340 Or
                        ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) <= -600 Or
                        ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V9_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V9_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' The hit box is inclusive: x from Px+30 to Px+70 and y from Py+20 to Py+40. A
                    ' hit sets the player flag but leaves the shot active.
                    If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And
                                ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And
                                    ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0
    End Sub


    ''' <summary>
    ''' Draws only source slot ch_Teki1_1_MAX, with a 58×18 sprite centred on the shot.
    ''' </summary>
    Private Sub DrawTeki1_1_V9_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0 As Integer
        Dim ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
                    If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim Mtx1 As New System.Drawing.Drawing2D.Matrix
                        ' The rotation is 180 plus the heading in degrees, rounded by CInt, about
                        ' the shot's position, so a heading of π draws the sprite unrotated.
                        Mtx1.RotateAt(CInt(180 + ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                          New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1),
                                                    ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1)))
                        ' The Graphics object and the matrix are created and disposed for each
                        ' shot.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx1
                        g.DrawImage(PicSt3_Fbs0_3_Val01.Image,
                                    New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) - 29, ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) - 9),
                                                  New Size(58, 18)),
                                    New Rectangle(New Point(0, 0),
                                                  New Size(58, 18)),
                                    GraphicsUnit.Pixel)
                        g.Dispose()
                        Mtx1.Dispose()
                    End If
                Next ie1
            Next ie0
        End If
    End Sub


    ''' <summary>
    ''' Resets the V9 Val1 arrays in the same way as Val0's Init. This group keeps its own slots and
    ''' spawn counters, separate from Val0.
    ''' </summary>
    Private Sub InitTeki1_1_V9_Val1_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V9_Val1_0_0_MAX
                ch_Teki1_1_V9_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V9_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V9_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V9_Val1_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_V9_Val1_0_0_cnt(ie0) = 0
        Next ie0
    End Sub


    ''' <summary>
    ''' Follows the same rules as Val0's Put: an inactive slot is required, and position is set only
    ''' for source ch_Teki1_1_MAX while m_Back_No is 1..7. The launch point differs from Val0.
    ''' </summary>
    Private Sub PutTeki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V9_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants sum to -350, so x = Px - 350.
                    ch_Teki1_1_V9_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 225 - 73 - 91 + 242 + 15 - 438
                    ' The constants sum to +212, so y = Py + 212 - 4*Rt1_10. Unlike Val0, Rt1_10
                    ' shifts this group vertically. For example, Rt1_10 = 10 gives Py + 172.
                    ch_Teki1_1_V9_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 36 - 149 + 136 + 204 + 67 - 4 * ch_Teki1_1_Rt1_10(Kazu0) + 100
                End If
            End If

            ' Launches at speed 16 with heading π, the same as Val0.
            ch_Teki1_1_V9_Val1_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val1_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V9_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_V9_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V9_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V9_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Spawns slot ie1 alone when the Val1 counter equals 5 + 5*ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, ie1)
        End If
    End Sub


    ''' <summary>
    ''' Fires a nine-slot volley (ie1, 20+ie1, … 160+ie1) when the Val1 counter equals 5 + 5*ie1.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 20 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 40 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 60 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 80 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 100 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 120 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 140 + ie1)
            Call PutTeki1_1_V9_Val1_0_0(Kazu0, 160 + ie1)
        End If
    End Sub


    ''' <summary>
    ''' Runs the same 200-frame cycle as Val0, with up to 20 nine-shot volleys on counts 5–100, but
    ''' drives its own counter.
    ''' </summary>
    Private Sub SetTeki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) += 1
                Dim i3 As Integer
                For i3 = 0 To 19
                    Call Set_Put3_Teki1_1_V9_Val1_0_0(Kazu0, i3)
                Next i3
                ' The counter wraps after the loop has checked the value 200, which matches no
                ' spawn count.
                If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' While drt is 1..300, sets the Val1 heading to Suuji1 degrees in radians. At 301 it resets
    ''' drt to 0 without changing the heading.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V9_Val1_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)


        If ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V9_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If


        If ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

End Class
