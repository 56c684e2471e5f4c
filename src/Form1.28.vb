' Spawns, moves, collides and draws three groups of enemy shots. Each group keeps parallel arrays
' indexed by emitter number (Kazu0) and slot: position, per-axis speed, heading in radians (dr),
' pattern timer (drt) and an active flag, plus one spawn counter per emitter. Each call to a Set
' routine advances the counter, and on fixed counts a Set_Put routine fills several slots through
' Put, which only claims inactive slots. Move advances each active slot's timer, lets a MovePtn
' helper steer it, steps the position, retires shots that leave the play area and raises
' ch_Jiki1_1_BonBon on overlap with the player box. Draw paints each active shot rotated to its
' heading onto the work bitmap. Spawning and drawing only happen while m_Back_No is 1 to 7.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "External-Taiki-Old"

#Region "Color"

    'Teki1_1_V5_Val1_0_0

    'Teki1_1_MJ_V5_Val0_0_0

    'Teki1_1_V7_Val0_0_0

#End Region

#End Region

#Region "Teki1_1_V5_Val1_0_0"


    'Koutai
    Private Sub SetTeki1_1_V5_Val1_0_0(Kazu0 As Integer)

        ' Spawning here is limited to emitter index ch_Teki1_1_MAX while m_Back_No is 1 to 7. For
        ' any other index or stage the call returns with the counter untouched.
        If (1 <= m_Back_No And m_Back_No <= 7) And Kazu0 = ch_Teki1_1_MAX Then

            ' The per-emitter counter advances once per call, so the spawn schedule is measured in
            ' calls to this routine rather than in time.
            ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) += 1

            ' Every call offers all 20 volley indexes, 0 to 19, to Set_Put3_Teki1_1_V5_Val1_0_0
            ' together with the freshly advanced counter.
            For ie1 = 0 To 19

                Set_Put3_Teki1_1_V5_Val1_0_0(Kazu0, ie1)

            Next

            ' Wrapping at 200 makes the schedule repeat every 200 calls. The reset comes after the
            ' loop, so the value 200 is offered to the volley checks once before it is cleared.
            If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) >= 200 Then

                ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 0

            Else

            End If

        End If

    End Sub


    'Koutai
    Private Sub MovePtnTeki1_1_V5_Val1_0_0_n28_32(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        ' The caller bumps drt before calling, so a new shot reads 1 on its first move. From then
        ' until 300 the heading is overwritten each tick with the fixed angle Suuji1, converted
        ' from degrees to radians.
        If 1 <= ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        ' At 301 the heading is left as it was and the timer drops to 0. The next Move bumps it
        ' back to 1, which sets the same heading again, so the course never changes.
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then

            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub


    ''' <summary>
    ''' Two-phase turn. For ticks 1 to 5 the heading snaps to Suuji1 degrees; for ticks 6 to 300 it
    ''' turns by Suuji2 degrees per tick. Example: with Suuji1 = 180 and Suuji2 = 2, the heading is
    ''' 180 after tick 5 and 180 + 2 * 295 = 770 after tick 300, which is 50 degrees modulo 360.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V5_Val1_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)

        If 1 <= ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        If 6 <= ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        Else

        End If

        ' Restarting at 0 lets the next tick read 1 again, which snaps the heading back to Suuji1
        ' so the spiral starts over.
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then

            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub


    'Keisan
    Private Sub MoveTeki1_1_V5_Val1_0_0()

        ' The loop covers every emitter index, not only the one this group spawns from. Any active
        ' slot in these arrays is moved, tested and retired here, but only index ch_Teki1_1_MAX
        ' gets a steering pattern.
        For Kazu0 = 0 To ch_Teki1_1_MAX

            For ie1 = 0 To ch_Teki1_1_V5_Val1_0_0_MAX

                If ch_Teki1_1_V5_Val1_0_0_active(Kazu0, ie1) = 1 Then

                    If (1 <= m_Back_No And m_Back_No <= 7) Then

                        'Max Default ...... Kazu0 = 0 To ch_Teki1_1_MAX 
                        'Kazu0=28...Red & Gray Koutai TaikiRoboS Hyouzi
                        If Kazu0 = ch_Teki1_1_MAX Then

                            ' The timer is bumped before the pattern is chosen, so the helpers see
                            ' 1 on a shot's first move.
                            ch_Teki1_1_V5_Val1_0_0_drt(Kazu0, ie1) += 1

                            ' Slots are steered in bands of 20 with fixed headings of 180, 188,
                            ' 172, 196 and 164 degrees. That is a fan 8 and 16 degrees to either
                            ' side of due left. Slots above 99 get no pattern and keep the heading
                            ' they already have.
                            If 0 <= ie1 And ie1 <= 19 Then
                                MovePtnTeki1_1_V5_Val1_0_0_n28_32(Kazu0, ie1, 180)
                            Else

                            End If

                            If 20 <= ie1 And ie1 <= 39 Then
                                MovePtnTeki1_1_V5_Val1_0_0_n28_32(Kazu0, ie1, 188)
                            Else

                            End If

                            If 40 <= ie1 And ie1 <= 59 Then
                                MovePtnTeki1_1_V5_Val1_0_0_n28_32(Kazu0, ie1, 172)
                            Else

                            End If

                            If 60 <= ie1 And ie1 <= 79 Then
                                MovePtnTeki1_1_V5_Val1_0_0_n28_32(Kazu0, ie1, 196)
                            Else

                            End If

                            If 80 <= ie1 And ie1 <= 99 Then
                                MovePtnTeki1_1_V5_Val1_0_0_n28_32(Kazu0, ie1, 164)
                            Else

                            End If

                        Else

                        End If

                    Else

                    End If

                    ' The position integrates along the heading, with x using dx * cos and y using
                    ' dy * sin. Example: at 188 degrees and a speed v on both axes, cos is about
                    ' -0.990 and sin about -0.139. x falls by about 0.99v and y by about 0.14v per
                    ' tick, and since bitmap y grows downward the shot drifts left and slightly
                    ' up.
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) += ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, ie1) * Math.Cos(ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, ie1))
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) += ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, ie1) * Math.Sin(ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, ie1))

                    ' A shot is retired once x is at or beyond -60 or 1340, or y at or beyond -600
                    ' or 1320. It is parked at (3830, 355) with zero speed and a cleared active
                    ' flag, the same idle values the Init routines below give a free slot, which
                    ' lets Put reuse it.
                    If ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) <= -60 Or ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) >= 1340 _
                                                                    Or ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) <= -600 Or ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) >= 1320 Then
                        ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) = 3830
                        ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) = 355
                        ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, ie1) = 0
                        ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, ie1) = 0
                        ch_Teki1_1_V5_Val1_0_0_active(Kazu0, ie1) = 0
                    Else
                    End If

                    'Kankei Jiki1_1_Px & Py Set_Bon

                    If ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) > 0 Then
                        ' The hit test only runs for shots with x above 0, and only while the
                        ' player is active or has not yet been flagged as hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is relative to the player origin: x from Px + 30 to Px +
                            ' 70 and y from Py + 20 to Py + 40, both inclusive, a 40 by 20 area.
                            ' Example: with Px = 100 and Py = 200, a shot at (135, 225) hits and
                            ' one at (171, 225) misses.
                            If ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' Only the player flag is raised. The shot stays active and
                                    ' keeps moving, so it can raise the flag again on later ticks.
                                    ch_Jiki1_1_BonBon = 1
                                Else
                                End If
                            Else
                            End If
                        Else
                        End If
                    Else

                    End If

                Else

                End If

            Next

        Next

    End Sub


    Private Sub DrawTeki1_1_V5_Val1_0_0(ByVal CanvasWork As Bitmap)

        ' Drawing is gated on stage 1 to 7. The outer loop runs exactly once, for emitter
        ' ch_Teki1_1_MAX, so shots under other indexes are never painted here.
        If (1 <= m_Back_No And m_Back_No <= 7) Then

            For Kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX

                For ie1 = 0 To ch_Teki1_1_V5_Val1_0_0_MAX

                    If ch_Teki1_1_V5_Val1_0_0_active(Kazu0, ie1) = 1 Then

                        ' Each sprite gets its own Graphics and Matrix, so one shot's rotation
                        ' never carries over to the next.
                        Dim g As Graphics
                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        ' The angle is the heading in degrees plus 180, rounded to a whole degree
                        ' by CInt, and the pivot is the shot's position rounded to pixels.
                        ' Example: a heading of 188 degrees gives 368, which is the same turn as
                        ' 8.
                        m.RotateAt(CInt(180 + ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, ie1) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1))))

                        'Decimal Point CanvasWork 
                        g = Graphics.FromImage(CanvasWork)
                        ' The transform is set before DrawImage, so the destination rectangle is
                        ' given unrotated and then turned about the shot centre.
                        g.Transform = m

                        'HiDeflicker
                        'Koutai TaikiRoboS Hyouzi
                        g.DrawImage(PicSt3_Fbs0_4_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(Kazu0, ie1) - 31), CInt(ch_Teki1_1_V5_Val1_0_0_y(Kazu0, ie1) - 9)), New Size(62, 18)), New Rectangle(New Point(0, 0), New Size(62, 18)), GraphicsUnit.Pixel)
                        ' Both the Graphics and the Matrix are disposed per sprite, because a new
                        ' pair is created on every pass of the loop.
                        g.Dispose()
                        m.Dispose()

                    Else

                    End If

                Next

            Next

        Else

        End If

    End Sub

#End Region

#Region "Teki1_1_MJ_V5_Val0_0_0"


    ''' <summary>
    ''' Parks every slot of every emitter at (3830, 355) with zero speed, timers and flags, and
    ''' clears the counters. It should run before the first Set call so that Put finds the active
    ''' flags at 0.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_V5_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX

            For N = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX

                ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, N) = 3830
                ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, N) = 355
                ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_acnt(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_stf(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(Kazu0, N) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, N) = 0

            Next

            ' With the counter at 0, the first volley comes on the fifth Set call, when the count
            ' reaches 5.
            ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 0

        Next

    End Sub


    ''' <summary>
    ''' Put only claims a slot whose active flag is 0. Triggering a slot that is still in flight is
    ''' ignored rather than restarting it.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            'Max Default ...... Kazu0 = 0 To ch_Teki1_1_MAX 
            'Kazu0=31...Metal Komainu 1 MAX2 Hyouzi
            'Kazu0=32...Metal Komainu 2 MAX4 Hyouzi
            'Kazu0=33...Metal Komainu 3 MAX5 Hyouzi
            'Kazu0=34...Robo Chasoba 1 MAX2 Hyouzi
            'Kazu0=36...Robo Knife 1 MAX2 Hyouzi
            'Kazu0=37...Robo Goblin 1 MAX2 Hyouzi
            'Kazu0=38...Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
            If 1 <= m_Back_No And m_Back_No <= 7 Then

                ' Emitters 31 to 38 launch from (Px + 260, Py - 118), since -230 + 490 = 260, at
                ' speed 15 on both axes and a heading of 320 degrees, which is right and up.
                ' Outside this range or stage, position, speed and heading are left untouched, but
                ' the slot is still reset and activated below with whatever values it held.
                If 31 <= Kazu0 And Kazu0 <= 38 Then

                    ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 490
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118
                    ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) = 320 * Math.PI / 180

                Else

                End If

            Else

            End If

            ' Clearing drt makes Move start the pattern at tick 1. The active flag is set last,
            ' after every other field is reset.
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1

        Else

        End If

    End Sub


    ''' <summary>
    ''' Fills a single slot on the same schedule the five-slot version uses: slot ie1 fires when the
    ''' counter equals 5 + 5 * ie1. For example, ie1 = 3 fires at a count of 20.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)

        Else

        End If

    End Sub


    Private Sub Set_Put3_Teki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' When the counter reaches 5 + 5 * ie1, one slot is filled in each 20-wide band that Move
        ' steers. Example: ie1 = 2 fires at a count of 15 and fills slots 2, 22, 42, 62 and 82.
        ' Indexes reach 99, so the arrays' second dimension must allow 99.
        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 20 + ie1)

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 40 + ie1)

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 60 + ie1)

            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 80 + ie1)

        Else

        End If

    End Sub


    'Max Default ...... Kazu0 = 0 To ch_Teki1_1_MAX 
    'Kazu0=31...Metal Komainu 1 MAX2 Hyouzi
    'Kazu0=32...Metal Komainu 2 MAX4 Hyouzi
    'Kazu0=33...Metal Komainu 3 MAX5 Hyouzi
    'Kazu0=34...Robo Chasoba 1 MAX2 Hyouzi
    'Kazu0=35...Robo Chasoba 2 MAX2 Hyouzi
    'Kazu0=36...Robo Knife 1 MAX2 Hyouzi
    'Kazu0=37...Robo Goblin 1 MAX2 Hyouzi
    'Kazu0=38...Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
    Private Sub SetTeki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer)

        ' Only emitters 31 to 38 spawn this group, and only in stages 1 to 7.
        If (1 <= m_Back_No And m_Back_No <= 7) And (31 <= Kazu0 And Kazu0 <= 38) Then

            ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) += 1

            ' Over one 200-call cycle, volleys fire at counts 5, 10, up to 100. That is 20 volleys
            ' and up to 100 shots if every slot is free, followed by 100 quiet calls before the
            ' wrap.
            For ie1 = 0 To 19

                Set_Put3_Teki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)

            Next

            ' The counter is cleared after the loop, once it reaches 200.
            If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) >= 200 Then

                ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 0

            Else

            End If

        End If

    End Sub


    ''' <summary>
    ''' Same rule as the first group's helper of this name: a fixed heading of Suuji1 for ticks 1 to
    ''' 300, then a restart at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n28_32(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        If 1 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then

            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub


    ''' <summary>
    ''' Three-phase curve. Ticks 1 to 3 snap the heading to Suuji1, ticks 4 to 23 add Suuji2 each
    ''' (20 ticks), and ticks 24 to 400 add Suuji3 each. Example with Move's values 320, -6 and -1:
    ''' the heading is 320 through tick 3, 200 after tick 23 (320 - 120), and 200 - 377 = -177,
    ''' which is 183 degrees, after tick 400.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer, Suuji3 As Integer)

        If 1 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        If 4 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 23 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        Else

        End If

        If 24 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        Else

        End If

        ' Restarting at 0 means a shot still alive at tick 401 snaps back to Suuji1 on the next
        ' move and repeats the whole curve.
        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 401 Then

            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub


    ''' <summary>
    ''' Same two-phase rule as the first group's n56 helper: snap to Suuji1 for ticks 1 to 5, turn
    ''' by Suuji2 per tick through 300, restart at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)

        If 1 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        If 6 <= ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        Else

        End If

        If ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then

            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub

    'Max Default ...... Kazu0 = 0 To ch_Teki1_1_MAX 
    'Kazu0=31...Metal Komainu 1 MAX2 Hyouzi
    'Kazu0=32...Metal Komainu 2 MAX4 Hyouzi
    'Kazu0=33...Metal Komainu 3 MAX5 Hyouzi
    'Kazu0=34...Robo Chasoba 1 MAX2 Hyouzi
    'Kazu0=35...Robo Chasoba 2 MAX2 Hyouzi
    'Kazu0=36...Robo Knife 1 MAX2 Hyouzi
    'Kazu0=37...Robo Goblin 1 MAX2 Hyouzi
    'Kazu0=38...Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
    Private Sub MoveTeki1_1_MJ_V5_Val0_0_0()

        ' Every emitter index is scanned for position, retirement and hit tests; steering applies
        ' only to 31 to 38.
        For Kazu0 = 0 To ch_Teki1_1_MAX

            For ie1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX

                If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, ie1) = 1 Then

                    If (1 <= m_Back_No And m_Back_No <= 7) Then

                        'Max Default ...... Kazu0 = 0 To ch_Teki1_1_MAX 
                        'Kazu0=31...Metal Komainu 1 MAX2 Hyouzi
                        'Kazu0=32...Metal Komainu 2 MAX4 Hyouzi
                        'Kazu0=33...Metal Komainu 3 MAX5 Hyouzi
                        'Kazu0=34...Robo Chasoba 1 MAX2 Hyouzi
                        'Kazu0=35...Robo Chasoba 2 MAX2 Hyouzi
                        'Kazu0=36...Robo Knife 1 MAX2 Hyouzi
                        'Kazu0=37...Robo Goblin 1 MAX2 Hyouzi
                        'Kazu0=38...Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
                        If (31 <= Kazu0 And Kazu0 <= 33) Or (34 <= Kazu0 And Kazu0 <= 38) Then

                            ' The two ranges in the condition join to 31 to 38. The timer is
                            ' bumped before the pattern call, so the pattern starts at tick 1.
                            ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, ie1) += 1

                            ' The bands start at 320, 328, 312, 336 and 304 degrees, so a volley
                            ' leaves as a five-way fan around 320. All bands then turn by the same
                            ' -6 and -1 per tick, which keeps the spread of the fan while it
                            ' curves.
                            If 0 <= ie1 And ie1 <= 19 Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, ie1, 320, -6, -1)
                            Else

                            End If

                            If 20 <= ie1 And ie1 <= 39 Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, ie1, 328, -6, -1)
                            Else

                            End If

                            If 40 <= ie1 And ie1 <= 59 Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, ie1, 312, -6, -1)
                            Else

                            End If

                            If 60 <= ie1 And ie1 <= 79 Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, ie1, 336, -6, -1)
                            Else

                            End If

                            If 80 <= ie1 And ie1 <= 99 Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(Kazu0, ie1, 304, -6, -1)
                            Else

                            End If

                        Else

                        End If

                    Else

                    End If

                    ' With speed 15 and a heading of 320 degrees, x grows by about 11.5 and y
                    ' shrinks by about 9.6 per tick.
                    ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) += ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, ie1) * Math.Cos(ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, ie1))
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) += ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, ie1) * Math.Sin(ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, ie1))

                    ' Same retirement box and parked values as the first group, so a retired slot
                    ' becomes reusable by Put.
                    If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) <= -60 Or ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) >= 1340 _
                                                                    Or ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) <= -600 Or ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) >= 1320 Then
                        ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) = 3830
                        ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) = 355
                        ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, ie1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, ie1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, ie1) = 0
                    Else
                    End If

                    'Kankei Jiki1_1_Px & Py Set_Bon

                    If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) > 0 Then
                        ' Same conditions and 40 by 20 player hit box as the first group's test.
                        ' Only the player flag changes and the shot keeps flying.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                Else
                                End If
                            Else
                            End If
                        Else
                        End If
                    Else

                    End If

                Else

                End If

            Next

        Next

    End Sub


    Private Sub DrawTeki1_1_MJ_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (1 <= m_Back_No And m_Back_No <= 7) Then

            ' Only emitters 31 to 38 are painted. Shots stored under other indexes are still moved
            ' by Move but never drawn here.
            For Kazu0 = 31 To 38

                For ie1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX

                    If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, ie1) = 1 Then

                        Dim g As Graphics
                        ' A fresh transform per sprite keeps each shot's rotation separate.
                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the heading plus 180 degrees, rounded to whole degrees,
                        ' pivoting on the shot's rounded position.
                        m.RotateAt(CInt(180 + ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, ie1) * 180 / Math.PI), _
                                   New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1)), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1))))

                        'Decimal Point CanvasWork 
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        'HiDeflicker

                        'Metal Komainu 1 MAX2 Hyouzi
                        'Metal Komainu 2 MAX4 Hyouzi
                        'Metal Komainu 3 MAX5 Hyouzi
                        If 31 <= Kazu0 And Kazu0 <= 33 Then
                            ' Sprite centered on x with a width of 46. The height is 12, for both the
                            ' source and the target rectangle.
                            g.DrawImage(PicSt3_J03_Robo00_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) - 23), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) - 6)), New Size(46, 12)), New Rectangle(New Point(0, 0), New Size(46, 12)), GraphicsUnit.Pixel)
                        Else

                        End If

                        'Robo Chasoba 1 MAX2 Hyouzi
                        'Robo Chasoba 2 MAX2 Hyouzi
                        'Robo Knife 1 MAX2 Hyouzi
                        'Robo Goblin 1 MAX2 Hyouzi
                        'Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
                        If 34 <= Kazu0 And Kazu0 <= 38 Then
                            ' Emitters 34 to 38 use a 50 by 20 sprite, offset by 25 and 10 so that
                            ' it is centred on the shot position before rotation.
                            g.DrawImage(PicSt3_J03_Robo00_Val06.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, ie1) - 25), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, ie1) - 10)), New Size(50, 20)), New Rectangle(New Point(0, 0), New Size(50, 20)), GraphicsUnit.Pixel)
                        Else

                        End If

                        ' Both objects are released per sprite, since each loop pass creates its
                        ' own pair.
                        g.Dispose()
                        m.Dispose()

                    Else

                    End If

                Next

            Next

        Else

        End If

    End Sub


#End Region

#Region "Teki1_1_V7_Val0_0_0"

    ''' <summary>
    ''' Parks every slot at (3830, 355) with zero speed and cleared timers and flags, and zeroes
    ''' each emitter's counter. Put relies on the cleared active flags to find free slots.
    ''' </summary>
    Private Sub InitTeki1_1_V7_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX

            For ie1 = 0 To ch_Teki1_1_V7_Val0_0_0_MAX

                ch_Teki1_1_V7_Val0_0_0_x(Kazu0, ie1) = 3830
                ch_Teki1_1_V7_Val0_0_0_y(Kazu0, ie1) = 355
                ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_drt(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_acnt(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_stf(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(Kazu0, ie1) = 0
                ch_Teki1_1_V7_Val0_0_0_active(Kazu0, ie1) = 0

            Next

            ' A zero counter puts the first volley at the fifth Set call.
            ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 0

        Next

    End Sub


    Private Sub PutTeki1_1_V7_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        ' Only a free slot is filled, so repeated triggers on a live shot change nothing.
        If ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            'Max Default ..... Kazu0 = 0 To ch_Teki1_1_MAX 
            'Kazu0=0...RobotHost_Move
            'Kazu0=1...RobotHost_Doll Komayose1_Move
            'Kazu0=2...RobotHost_Doll Komayose2_Move
            'Kazu0=3...RobotHost_Mover GekiTotu1_Move
            'Kazu0=4...RobotHost_Mover GekiTotu2_Move
            'Kazu0=5,6 NO USE
            'Kazu0=7...RobotHost_Bomber Close1_Move
            'Kazu0=8...RobotHost_Bomber Close2_Move
            'Kazu0=9...RobotHost_Silver FightOut2_Move
            'Kazu0=10...RobotHost_Makaron FightO1_Move
            'Kazu0=11...RobotHost_Makaron FightO2_Move
            'Kazu0=12...RobotHost_Fruits FightO1_Move
            'Kazu0=13...RobotHost_Fruits FightO2_Move
            'Kazu0=14 NO_USE
            'Kazu0=15 NO_USE
            'Kazu0=16...RobotHost_Robot2 SidedDrop1_Move
            'Kazu0=17...RobotHost_Robot2 SidedDrop2_Move
            'Kazu0=18...RobotHost_Boss1 Move
            'Kazu0=19...RobotHost_Boss2 Move
            'Kazu0=20...RobotHost_FighterA_Boss1 Move
            'Kazu0=21...RobotHost_FighterB_Boss2 Move
            'Kazu0=22...RobotHost_Sub5 NO_USE
            'Kazu0=23...RobotHost_Sub6 NO_USE
            'Kazu0=24...RobotHost_Sub7 NO_USE
            'Kazu0=25...RobotHost_Tekiseisatu4 NO_USE
            'Kazu0=26...RobotHost_Koutai NO_USE
            'Kazu0=27...RobotHost_UpDown NO_USE
            'Kazu0=28...RobotHost_Chado1_Move
            'Kazu0=29...RobotHost_Chado2_Move
            'Kazu0=30...RobotHost_Tsutubusure
            'Kazu0=31...MetalKomainu_Move
            'Kazu0=32...MetalKomainu_Move02
            'Kazu0=33...MetalKomainu_Move03
            'Kazu0=34...RoboChasoba1_Move
            'Kazu0=35...RoboChasoba2_Move
            'Kazu0=36...RoboKnife_Move
            'Kazu0=37...RoboGoblin_Move
            'Kazu0=38...RoboChicken_Move
            'Kazu0=39...RoboHornet_HGP_01_Move
            'Kazu0=40...RoboHornet_HGP_02_Move
            'Kazu0=41...RoboHornet_MEP2_Move
            'Kazu0=42...RoboHornet_KSh5_Move
            'Kazu0=43...RoboHornet_VSF_01_Move
            'Kazu0=44...RoboHornet_GSc_02_Move

            If 1 <= m_Back_No And m_Back_No <= 7 Then

                'Class1_0 ポイントコピー  
                'Kazu0=19...Robot2Boss2 SidedDrop2_Move Hi Per 20
                If Kazu0 = 19 Then

                    ' The offsets sum to x = Px - 91 - 13 * Rt1_2 + 355 * cos(a) and y = Py + 66 +
                    ' 355 * sin(a), where a = 180 + (-150 + 11 * Rt1_2 + 4 * Rt1_3) degrees. The
                    ' shot starts on a circle of radius 355 around (Px - 91 - 13 * Rt1_2, Py +
                    ' 66). Example: with Rt1_2 = Rt1_3 = 0, a = 30, so the start is about (Px +
                    ' 216, Py + 244).
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 - 101 + 29 - 120 - 75 - 258 + 130 - 13 * ch_Teki1_1_Rt1_2(Kazu0) _
                                         + 355 + 355 * Math.Cos(Math.PI + (-150 + 11 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 - 21 + 45 + 37 + 24 + 10 + 25 _
                                         + 355 * Math.Sin(Math.PI + (-150 + 11 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180)
                    ' The heading uses the same angle as the start point, so the shot flies
                    ' straight outward along the circle's radius.
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + (-150 + 11 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180
                Else

                End If

                'Kazu0=28...Chado1 DMove
                If Kazu0 = 28 Then

                    ' The offsets sum to x = Px - 562 - 18 * Rt1_4 and y = Py + 80. The heading is
                    ' due left.
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 - 298 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 72 + 23 + 27
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI

                Else

                End If

                'Kazu0=31...Metal Komainu 1 MAX2 Hyouzi
                'Kazu0=32...Metal Komainu 2 MAX4 Hyouzi
                'Kazu0=33...Metal Komainu 3 MAX5 Hyouzi
                If 31 <= Kazu0 And Kazu0 <= 33 Then

                    '230はoffset欠けMFR分なので位置が右側に20ずれる
                    'Metal Komainu HPlayerDead
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230
                    ' The offsets sum to y = Py + 14 with x = Px - 230. With the heading due left
                    ' and speed 16, the shot moves 16 pixels left per tick at a constant height.
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 132
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI

                Else

                End If

                'Robo Chasoba 1 MAX2
                'Robo Chasoba 2 MAX2 Hyouzi
                'Robo Knife 1 MAX2 Hyouzi
                'Robo Goblin 1 MAX2 Hyouzi
                'Robo Chicken-Leg 1 MAX2 Tei-Koudo Fluicer Hyouzi
                If 34 <= Kazu0 And Kazu0 <= 38 Then

                    '230はoffset欠けMFR分なので位置が右側に20ずれる
                    'Robo Chasoba 1 HPlayerDead
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 - 21 - 129 - 274 + 2 * ch_Teki1_1_Rtk1_2(Kazu0)
                    ' The offsets sum to x = Px - 571 + 2 * Rtk1_2 and y = Py - 82 - 2 * Rtk1_2.
                    ' Each step of Rtk1_2 moves the start 2 right and 2 up; for example, Rtk1_2 =
                    ' 10 gives (Px - 551, Py - 102).
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 22 + 45 + 21 - 2 * ch_Teki1_1_Rtk1_2(Kazu0) + 26
                    'Metal Komainu dr=180
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI

                Else

                End If

                'Hornet 01_Move from Class13 02_Move/
                'Hornet 04_Move from Class13 05_Move
                'Hornet KSh5_Move from Class13.MDA
                'Kazu0=43...HGP_01_Move Green1 & the same Ship Game
                If 43 <= Kazu0 And Kazu0 <= 45 Then

                    ' The offsets sum to x = Px - 624 and y = Py + 55 - 8 * Rt1_5 for emitters 43
                    ' to 45. Each step of Rt1_5 raises the start 8 pixels, and the heading is due
                    ' left.
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39 - 31 - 85 - 88 - 207
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 45 + 35 - 46 + 84 - 8 * ch_Teki1_1_Rt1_5(Kazu0) + 22
                    'Metal Komainu dr=180
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI

                Else

                End If

            Else

            End If

            ' Speed 16 and the resets below apply to every emitter. Position and heading come only
            ' from whichever branch above matched, and other indexes keep their old values.
            ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
            ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
            ch_Teki1_1_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 1

        Else

        End If

    End Sub

    ''' <summary>
    ''' Fills one slot when the counter equals 5 + 5 * ie1, the same timing the seven-slot version
    ''' uses.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_V7_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)

        Else

        End If

    End Sub

    Private Sub Set_Put3_Teki1_1_V7_Val0_0_0(Kazu0 As Integer, ie1 As Integer)

        ' At a count of 5 + 5 * ie1, seven slots are filled, 20 apart. Example: ie1 = 19 fires at
        ' a count of 100 and fills slots 19, 39, up to 139, so the arrays' second dimension must
        ' allow 139.
        If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then

            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 20 + ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 40 + ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 60 + ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 80 + ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 100 + ie1)

            PutTeki1_1_V7_Val0_0_0(Kazu0, 120 + ie1)

        Else

        End If

    End Sub

    'Max Default ..... Kazu0 = 0 To ch_Teki1_1_MAX 
    'Kazu0=0...RobotHost_Move
    'Kazu0=1...RobotHost_Doll Komayose1_Move
    'Kazu0=2...RobotHost_Doll Komayose2_Move
    'Kazu0=3...RobotHost_Mover GekiTotu1_Move
    'Kazu0=4...RobotHost_Mover GekiTotu2_Move
    'Kazu0=5,6 NO USE
    'Kazu0=7...RobotHost_Bomber Close1_Move
    'Kazu0=8...RobotHost_Bomber Close2_Move
    'Kazu0=9...RobotHost_Silver FightOut2_Move
    'Kazu0=10...RobotHost_Makaron FightO1_Move
    'Kazu0=11...RobotHost_Makaron FightO2_Move
    'Kazu0=12...RobotHost_Fruits FightO1_Move
    'Kazu0=13...RobotHost_Fruits FightO2_Move
    'Kazu0=14 NO_USE
    'Kazu0=15 NO_USE
    'Kazu0=16...RobotHost_Robot2 SidedDrop1_Move
    'Kazu0=17...RobotHost_Robot2 SidedDrop2_Move
    'Kazu0=18...RobotHost_Boss1 Move
    'Kazu0=19...RobotHost_Boss2 Move
    'Kazu0=20...RobotHost_FighterA_Boss1 Move
    'Kazu0=21...RobotHost_FighterB_Boss2 Move
    'Kazu0=22...RobotHost_Sub5 NO_USE
    'Kazu0=23...RobotHost_Sub6 NO_USE
    'Kazu0=24...RobotHost_Sub7 NO_USE
    'Kazu0=25...RobotHost_Tekiseisatu4 NO_USE
    'Kazu0=26...RobotHost_Koutai NO_USE
    'Kazu0=27...RobotHost_UpDown NO_USE
    'Kazu0=28...RobotHost_Chado1_Move
    'Kazu0=29...RobotHost_Chado2_Move
    'Kazu0=30...RobotHost_Tsutubusure
    'Kazu0=31...MetalKomainu_Move
    'Kazu0=32...MetalKomainu_Move02
    'Kazu0=33...MetalKomainu_Move03
    'Kazu0=34...RoboChasoba1_Move
    'Kazu0=35...RoboChasoba2_Move
    'Kazu0=36...RoboKnife_Move
    'Kazu0=37...RoboGoblin_Move
    'Kazu0=38...RoboChicken_Move
    'Kazu0=39...RoboHornet_HGP_01_Move
    'Kazu0=40...RoboHornet_HGP_02_Move
    'Kazu0=41...RoboHornet_MEP2_Move
    'Kazu0=42...RoboHornet_KSh5_Move
    'Kazu0=43...RoboHornet_VSF_01_Move
    'Kazu0=44...RoboHornet_GSc_02_Move
    Private Sub SetTeki1_1_V7_Val0_0_0(Kazu0 As Integer)

        ' Only emitters 19, 28, 31 to 38 and 43 to 45 spawn this group, and only in stages 1 to 7.
        If (1 <= m_Back_No And m_Back_No <= 7) And (Kazu0 = 19 Or Kazu0 = 28 _
            Or (31 <= Kazu0 And Kazu0 <= 38) Or (43 <= Kazu0 And Kazu0 <= 45)) Then

            ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) += 1

            ' The schedule matches the other groups: 20 volleys at counts 5 to 100. That is up to
            ' 140 shots per 200-call cycle when all slots are free.
            For ie1 = 0 To 19

                Set_Put3_Teki1_1_V7_Val0_0_0(Kazu0, ie1)

            Next

            ' The counter wraps to 0 after the volley checks once it reaches 200.
            If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) >= 200 Then

                ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 0

            Else

            End If

        End If

    End Sub

    ''' <summary>
    ''' From tick 1 to 300 the heading from Suuji1 overwrites whatever Put assigned. At 301 the
    ''' timer restarts, and the next tick reapplies the same heading.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V7_Val0_0_0_n28_32(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        If 1 <= ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) And ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then
                ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        Else

        End If

        If ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then

            ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) = 0

        Else

        End If

    End Sub


#End Region

End Class
