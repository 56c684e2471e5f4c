' Runs several pools of moving objects held in form-level two-dimensional arrays, indexed by owner
' group (ie0) and by slot (ie1). Each slot keeps a position (x, y), per-axis speeds (dx, dy), a
' heading in radians (dr), a frame timer (drt) and an active flag. Init routines park every slot
' and zero the per-group counters. Set routines advance a group counter and call Put at scheduled
' counts. Move routines steer, advance, retire and hit-test active slots against the ch_Jiki1_1
' box, and Draw routines render each active slot rotated to its heading onto a bitmap.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Turns the slot's heading in three phases keyed on drt, which the caller raises by one before
    ''' each call. For drt 1–3 the heading is fixed at Suuji1 degrees, for 4–23 it turns by Suuji2
    ''' degrees per frame, and for 24–400 by Suuji3 per frame. With 320, -6, -1 that gives 320°,
    ''' then 320 − 20·6 = 200°, then 200 − 377 = -177° at drt 400.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V3_Val0_0_0_n56_p2(ie0 As Integer, ie1 As Integer, _
                                  Suuji1 As Integer, Suuji2 As Integer, Suuji3 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        ' At drt 401 no phase applies, so the heading is left as is and the timer drops to 0. The
        ' caller's next increment makes it 1, which restarts the pattern at Suuji1.
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub


    ''' <summary>
    ''' Per-frame update for the MJ_V3 pool. It covers every group and slot, but only active slots
    ''' are processed. Steering applies only while m_Back_No is 1–7 and only to groups 31–33.
    ''' Movement, retirement and the hit test run for every active slot, whatever its group.
    ''' </summary>
    Private Sub MoveTeki1_1_MJ_V3_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                If ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 >= 31 And ie0 <= 33 Then
                            ' The timer is raised before the pattern call, so a freshly spawned
                            ' slot (drt 0) sees drt 1 on its first steered frame.
                            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) += 1
                            ' Slots come in bands of 20 that start at different angles: 320°, 328°
                            ' and 312°. Slots above 59 in these groups get no steering and keep
                            ' whatever heading they already had.
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_MJ_V3_Val0_0_0_n56_p2(ie0, ie1, 320, -6, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_MJ_V3_Val0_0_0_n56_p2(ie0, ie1, 328, -6, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_MJ_V3_Val0_0_0_n56_p2(ie0, ie1, 312, -6, -1)
                        End If
                    End If
                    ' x and y advance with separate speeds, dx·cos(dr) and dy·sin(dr). Different
                    ' dx and dy values would therefore stretch the path along one axis.
                    ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1))
                    ' An object leaves play once it reaches x ≤ -60, x ≥ 1340, y ≤ -600 or y ≥
                    ' 1320. The margins are wide, so it can travel well off the visible area
                    ' before it is retired.
                    If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) >= 940 + 400 Or _
                       ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) >= 920 + 400 Then
                        ' A retired slot is parked at (3830, 355) with zero speed and its active
                        ' flag cleared, so Put can reuse it. This is the same state that Init
                        ' sets.
                        ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' Objects at x ≤ 0 are never hit-tested. The empty Then branch exists only to
                    ' express that exclusion.
                    If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) <= 0 Then
                    Else
                        ' The test runs when ch_Jiki1_1_Active is 1 or when ch_Jiki1_1_BonBon is
                        ' still 0. VB's Or evaluates both sides.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 wide and 20 tall, offset from the ch_Jiki1_1
                            ' origin. For example, with Px = 100 and Py = 200, an object at x
                            ' 130–170 and y 220–240 counts.
                            If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' A hit only raises ch_Jiki1_1_BonBon. The object stays active
                                    ' and keeps moving.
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
    ''' Draws the MJ_V3 pool, but only for groups 31–33 and only while m_Back_No is 1–7. Each active
    ''' slot gets its own Graphics and Matrix, which are disposed after that one image.
    ''' </summary>
    Private Sub DrawTeki1_1_MJ_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0, ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 = 31 To 33
                For ie1 = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                    If ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        ' The sprite is rotated about its own position by 180° plus the heading in
                        ' degrees, rounded to a whole degree by CInt. A heading of π (moving
                        ' toward smaller x) gives 360°, so the image appears as stored.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If ie0 >= 31 And ie0 <= 33 Then
                            ' The destination is a 44×14 rectangle centred on (x, y), offset by
                            ' half its width and height. The source is the same-size region at the
                            ' image's top-left.
                            g.DrawImage(PicSt3_J03_Robo00_Val04.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) - 22), CInt(ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) - 7)), New Size(44, 14)), New Rectangle(New Point(0, 0), New Size(44, 14)), GraphicsUnit.Pixel)
                        End If
                        ' Disposing each Graphics and Matrix every iteration keeps GDI+ handles
                        ' from piling up over many slots per frame.
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Returns every V5_Val0 slot in every group to the parked, inactive state and zeroes each
    ''' group's spawn counter. The Set schedule then starts again from a count of 0.
    ''' </summary>
    Private Sub InitTeki1_1_V5_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V5_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_V5_Val0_0_0_cnt(ie0) = 0
        Next
    End Sub


    ''' <summary>
    ''' Activates one V5_Val0 slot, placing it relative to its group's ch_Teki1_1_Px/Py. If the slot
    ''' is already active the call does nothing, so repeated schedule hits cannot restart an object
    ''' in flight.
    ''' </summary>
    Private Sub PutTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' When m_Back_No is outside 1–7, or the group matches none of the cases, no position
            ' is written. The slot is still activated from wherever it last sat, for example the
            ' parked (3830, 355).
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 28 Then
                    ' The offsets sum to x = Px − 313 and y = Py − 99.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 115) + (-196) + (28) + (90) + (-133) + (13)
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 65) + (-26) + (-61) + (41) + (-56) + (23) + (45)
                End If
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ' Sums to x = Px − 64 − 2·Rt1_3 and y = Py − 26 + Rt1_4. The spawn point thus
                    ' shifts with those two per-group values.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) + (-69) + (20) + (-2 * ch_Teki1_1_Rt1_3(Kazu0))
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 15) + (-41) + (1 * ch_Teki1_1_Rt1_4(Kazu0)) + (30)
                End If
                If Kazu0 >= 31 And Kazu0 <= 38 Then
                    ' Sums to x = Px − 148 and y = Py + 93. The group at ch_Teki1_1_MAX uses the
                    ' same point in this pool.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 230) + (82)
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 118) + (211)
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 230) + (82)
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 118) + (211)
                End If
            End If
            ' Each object starts at speed 16 on both axes with heading π. That makes cos = -1 and
            ' sin ≈ 0, so until steering changes the heading it moves 16 pixels toward smaller x
            ' each frame.
            ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
            ' Clearing drt makes the Move steering begin at phase one for the reused slot.
            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Puts the single slot ie1 when the group counter equals 5 + 5·ie1. Slot 0 fires at count 5
    ''' and slot 19 at count 100.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        Dim i0 As Integer
        i0 = 5 + 5 * ie1
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = i0 Then PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
    End Sub


    ''' <summary>
    ''' Uses the same timing as Set_Put1, but at each matching count it puts five slots, ie1 and ie1
    ''' plus 20, 40, 60 and 80. That places one object in each 20-slot band, and Move gives each
    ''' band its own angle. The second array dimension must therefore reach at least 99.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        Dim i0 As Integer
        i0 = 5 + 5 * ie1
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = i0 Then
            PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If
    End Sub


    ''' <summary>
    ''' Called once per tick for a group; it only counts for m_Back_No 1–7 and for groups 28–38 or
    ''' ch_Teki1_1_MAX. VB's And binds tighter than Or, so the inner test reads (28 ≤ Kazu0 ≤ 38) Or
    ''' Kazu0 = MAX.
    ''' </summary>
    Private Sub SetTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 _
            And (Kazu0 >= 28 And Kazu0 <= 38 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) += 1
            ' Checking all 20 schedule points each tick means at most one of them matches the
            ' current count. Counts 5, 10, …, 100 each release a volley of five, and counts
            ' 101–199 release nothing.
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_V5_Val0_0_0(Kazu0, ie1)
            Next
            ' The reset comes after the volley check, so the counter runs 1 through 200 and then
            ' restarts. Volleys therefore repeat every 200 calls.
            If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub


    ''' <summary>
    ''' Holds a fixed heading of Suuji1 degrees for drt 1–300, then drops drt to 0 at 301. Because
    ''' the next frame re-applies the same angle, the object simply travels in a straight line.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                                  ByVal Suuji1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub


    ''' <summary>
    ''' Sets the heading to Suuji1 degrees for drt 1–5, then turns it by Suuji2 degrees each frame
    ''' for drt 6–300. For example, 180 with -1 reaches 180 − 295 = -115° at drt 300, before the
    ''' reset at 301 snaps it back to Suuji1.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, _
                                               ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub


    ''' <summary>
    ''' Per-frame update for the V5_Val0 pool. Each group chooses a steering rule, and the five
    ''' 20-slot bands start at 180°, 188°, 172°, 196° and 164°. Together these form a spread centred
    ''' on the spawn heading, at ±8° and ±16°.
    ''' </summary>
    Private Sub MoveTeki1_1_V5_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                If ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Groups 28 and ch_Teki1_1_MAX fly straight. For example, a band at 188°
                        ' steps about (-15.8, -2.2) per frame at speed 16.
                        If ie0 = 28 Or ie0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n28_32(ie0, ie1, 180)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n28_32(ie0, ie1, 188)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n28_32(ie0, ie1, 172)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V5_Val0_0_0_n28_32(ie0, ie1, 196)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n28_32(ie0, ie1, 164)
                        End If
                        ' Group 29 curves by -1° per frame after its first five frames. Group 30
                        ' below uses +1°, which mirrors that curve.
                        If ie0 = 29 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 180, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 188, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 172, -1)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 196, -1)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 164, -1)
                        End If
                        If ie0 = 30 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 180, +1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 188, +1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 172, +1)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 196, +1)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 164, +1)
                        End If
                        ' Groups 31–38 share the -1° curve used by group 29.
                        If (ie0 >= 31 And ie0 <= 33) Or (ie0 >= 34 And ie0 <= 38) Then
                            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 180, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 188, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 172, -1)
                            If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 196, -1)
                            If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V5_Val0_0_0_n56(ie0, ie1, 164, -1)
                        End If
                    End If
                    ' Movement, retirement and the hit test below follow the same rules as in the
                    ' MJ_V3 pool.
                    ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V5_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V5_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1))
                    If ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) >= 940 + 400 Or _
                       ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) >= 920 + 400 Then
                        ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V5_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V5_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    If ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) <= 0 Then
                    Else
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws groups 28–38 while m_Back_No is 1–7, choosing the image and its size by group. The
    ''' rotation is about each object's position, as in the MJ_V3 draw.
    ''' </summary>
    Private Sub DrawTeki1_1_V5_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim ie0, ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 = 28 To 38
                For ie1 = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                    If ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                        Dim g As Graphics
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        If ie0 = 28 Then
                            g.DrawImage(PicSt3_Sfs1_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) - 9)), New Size(54, 18)), New Rectangle(New Point(0, 0), New Size(54, 18)), GraphicsUnit.Pixel)
                        End If
                        If ie0 = 29 Or ie0 = 30 Then
                            g.DrawImage(PicSt3_Sfs1_1_Op1_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) - 30), CInt(ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) - 9)), New Size(60, 18)), New Rectangle(New Point(0, 0), New Size(60, 18)), GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 31 And ie0 <= 33 Then
                            g.DrawImage(PicSt3_J03_Robo00_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) - 20), CInt(ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) - 6)), New Size(40, 12)), New Rectangle(New Point(0, 0), New Size(40, 12)), GraphicsUnit.Pixel)
                        End If
                        If (ie0 >= 34 And ie0 <= 38) Then
                            g.DrawImage(PicSt3_J03_Robo00_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) - 20), CInt(ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) - 6)), New Size(40, 12)), New Rectangle(New Point(0, 0), New Size(40, 12)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mat.Dispose()
                    End If
                Next
            Next
        End If
        ' The ch_Teki1_1_MAX group is drawn with its own 54×16 image outside the m_Back_No check.
        ' Its objects therefore appear whenever they are active.
        For ie0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                If ch_Teki1_1_V5_Val0_0_0_active(ie0, ie1) = 1 Then
                    Dim g As Graphics
                    Dim mat As New System.Drawing.Drawing2D.Matrix()
                    mat.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1)))
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = mat
                    g.DrawImage(PicSt3_J03_Robo00_Val10.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(ie0, ie1) - 27), CInt(ch_Teki1_1_V5_Val0_0_0_y(ie0, ie1) - 8)), New Size(54, 16)), New Rectangle(New Point(0, 0), New Size(54, 16)), GraphicsUnit.Pixel)
                    g.Dispose()
                    mat.Dispose()
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' Parks every V5_Val1 slot and zeroes each group counter, mirroring the V5_Val0 reset.
    ''' </summary>
    Private Sub InitTeki1_1_V5_Val1_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V5_Val1_0_0_MAX
                ch_Teki1_1_V5_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V5_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V5_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V5_Val1_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_V5_Val1_0_0_cnt(ie0) = 0
        Next
    End Sub


    ''' <summary>
    ''' Activates a V5_Val1 slot using the same rules as the V5_Val0 Put. The only difference is the
    ''' spawn point for the ch_Teki1_1_MAX group.
    ''' </summary>
    Private Sub PutTeki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 28 Then
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 115) + (-196) + (28) + (90) + (-133) + (13)
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 65) + (-26) + (-61) + (41) + (-56) + (23) + (45)
                End If
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 15) + (-69) + (20) + (-2 * ch_Teki1_1_Rt1_3(Kazu0))
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 15) + (-41) + (1 * ch_Teki1_1_Rt1_4(Kazu0)) + (30)
                End If
                If Kazu0 >= 31 And Kazu0 <= 38 Then
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 230) + (82)
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 118) + (211)
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Sums to x = Px − 169.
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 230) + (225) + (-73) + (-91)
                    ' Sums to y = Py − 195 + 2·Rt1_10, so this group's spawn height moves by twice
                    ' that value.
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 118) + (8) + (-36) + (-149) + (2 * ch_Teki1_1_Rt1_10(Kazu0)) + (100)
                End If
            End If
            ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_V5_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub


    ''' <summary>
    ''' Puts one V5_Val1 slot when that group's counter equals 5 + 5·ie1, the same schedule as the
    ''' V5_Val0 version.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        Dim i0 As Integer
        i0 = 5 + 5 * ie1
        If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = i0 Then PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
    End Sub


    ''' <summary>
    ''' Puts five V5_Val1 slots, one per 20-slot band, at counts 5 + 5·ie1. The slot array must
    ''' therefore reach index 99.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        Dim i0 As Integer
        i0 = 5 + 5 * ie1
        If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = i0 Then
            PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 80 + ie1)
        End If
    End Sub


End Class
