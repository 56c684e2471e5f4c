' Drives two per-enemy effects: a burst of drifting debris sprites and a ring-bullet pattern. Both
' are stored in two-dimensional arrays indexed by enemy number and slot, with a 0/1 active flag
' marking which slots are in flight. The Init methods park every slot and clear its state.
' MoveTeki1_1_Bakuhatuen1_1_0 spawns and moves debris while the enemy's BonBon_Cnt lies in 1 to
' 22, and DisplayTeki1_1_Bakuhatuen1_1_0 draws it, scaled by that same counter. For the rings,
' SetTeki1_1_V18_108_En_C_Val0_0_0 advances a per-enemy counter and calls
' PutTeki1_1_V18_108_En_C_Val0_0_0 to launch groups of 18 slots, and
' MoveTeki1_1_V18_108_En_C_Val0_0_0 flies them and sets ch_Jiki1_1_BonBon when one enters the
' player's hit box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Parks every debris slot of every enemy at (-2550, -3550), well outside the bounds Move
    ''' checks, and zeroes its velocity and flag so all slots start idle. Both loops are inclusive,
    ''' so each array needs MAX + 1 entries in each dimension.
    ''' </summary>
    Private Sub InitTeki1_1_Bakuhatuen1_1_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Runs once per tick over every enemy and slot. Spawning comes before moving, so a slot
    ''' launched in this call also takes its first step in it. A slot that leaves the screen while
    ''' the enemy's counter is still in its window is relaunched on the next call, which keeps the
    ''' burst full for the whole window.
    ''' </summary>
    Private Sub MoveTeki1_1_Bakuhatuen1_1_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX

                ' The counter is only read here. The 1 to 22 window is the same span Display
                ' draws, which splits it into a full-size phase (1 to 11) and a shrinking phase
                ' (12 to 22).
                If ch_Teki1_1_BonBon_Cnt(Kazu0) >= 1 And ch_Teki1_1_BonBon_Cnt(Kazu0) <= 22 Then
                    ' Only idle slots are relaunched, so pieces already flying keep their course,
                    ' and nothing spawns for an enemy whose Active flag is not 1.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 0 And ch_Teki1_1_Active(Kazu0) = 1 Then
                        ' The start point is the enemy's position offset by 15 in both axes.
                        ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                        ' dx is Rnd.Next(64) minus Rnd.Next(12) plus 1, so it runs from -10 to 64
                        ' and debris drifts mostly right. dy runs from -24 to 22, centred on -1.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(Kazu0, Kazu1) = Rnd.Next(64) - Rnd.Next(12) + 1
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(Kazu0, Kazu1) = Rnd.Next(24) - Rnd.Next(24) - 1
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 1
                    End If
                End If

                ' Active debris moves by its velocity on every call, whether or not Display draws
                ' it. Outside the counter window, pieces keep flying unseen until they leave the
                ' bounds.
                If ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 1 Then
                    ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bakuhatuen1_1_0_dx(Kazu0, Kazu1)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bakuhatuen1_1_0_dy(Kazu0, Kazu1)
                    ' A zero component is replaced only after this step's move. A piece launched
                    ' with dx = 0 (for example Rnd.Next(64) = 5 and Rnd.Next(12) = 6) stays put in
                    ' x for one call, then moves 20 right per call. A dy of 0 becomes -20, which
                    ' is upward.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(Kazu0, Kazu1) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dx(Kazu0, Kazu1) = 20
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(Kazu0, Kazu1) = 0 Then ch_Teki1_1_Bakuhatuen1_1_0_dy(Kazu0, Kazu1) = -20
                    ' Leaving x -100..1380 or y -100..820 parks the slot and frees it for respawn;
                    ' the bounds themselves count as out.
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) >= 1380 Or ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) >= 820 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 0
                    End If
                End If

            Next Kazu1
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Draws each active debris slot onto CanvasWork through a Graphics object that the Using block
    ''' disposes. The slot index picks the sprite: slots 0-15 draw at 20 px, 16-31 at 40 px, 32-47
    ''' at 60 px, and 48 and up at 80 px. Each sprite comes from an 80 by 80 cell of a strip image
    ''' and is centred on the slot's position by subtracting half its size.
    ''' </summary>
    Private Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As System.Drawing.Bitmap)
        Using CanvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                If ch_Teki1_1_Bakuhatuen1_1_0_active(Kazu0, Kazu1) = 1 Then
                    If Kazu0 >= 0 And Kazu0 <= ch_Teki1_1_MAX Then

                        ' Phase one, counter 1 to 11: every band draws at full size.
                        If ch_Teki1_1_BonBon_Cnt(Kazu0) >= 1 And ch_Teki1_1_BonBon_Cnt(Kazu0) <= 11 Then
                            If Kazu1 >= 0 And Kazu1 <= 15 Then
                                ' Source cells sit at x 80, 160, 240 and 400 of the strip. Bands
                                ' 32-47 and 56 up read PicZbak5b; the others read PicZbak5b_y.
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 16 And Kazu1 <= 31 Then
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 32 And Kazu1 <= 47 Then
                                CanvasGraphics.DrawImage(PicZbak5b.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 48 And Kazu1 <= 55 Then
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 56 And Kazu1 <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                CanvasGraphics.DrawImage(PicZbak5b.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                        End If

                        ' Phase two, counter 12 to 22: with k = counter - 12, each band's size
                        ' drops by 2k times its 10 px step and its corner moves in by k steps, so
                        ' the sprite shrinks about its centre. At counter 17, k = 5, so the 40 px
                        ' band draws at 20 px from x - 10. At 22, k = 10, every band reaches size
                        ' 0 and nothing is visible.
                        If ch_Teki1_1_BonBon_Cnt(Kazu0) >= 12 And ch_Teki1_1_BonBon_Cnt(Kazu0) <= 22 Then
                            If Kazu1 >= 0 And Kazu1 <= 15 Then
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 10 + (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 10 + (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12)), New Size(20 - 2 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), 20 - 2 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12))), New Rectangle(New Point(80, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 16 And Kazu1 <= 31 Then
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 20 + 2 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12)), New Size(40 - 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), 40 - 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12))), New Rectangle(New Point(160, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 32 And Kazu1 <= 47 Then
                                CanvasGraphics.DrawImage(PicZbak5b.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 30 + 3 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12)), New Size(60 - 6 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), 60 - 6 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12))), New Rectangle(New Point(240, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 48 And Kazu1 <= 55 Then
                                CanvasGraphics.DrawImage(PicZbak5b_y.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12)), New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12))), New Rectangle(New Point(400, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                            If Kazu1 >= 56 And Kazu1 <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                CanvasGraphics.DrawImage(PicZbak5b.Image, _
                                                        New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(Kazu0, Kazu1) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(Kazu0, Kazu1) - 40 + 4 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12)), New Size(80 - 8 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12), 80 - 8 * (ch_Teki1_1_BonBon_Cnt(Kazu0) - 12))), New Rectangle(New Point(400, 0), New Size(80, 80)), Drawing.GraphicsUnit.Pixel)
                            End If
                        End If

                    End If
                End If
            Next Kazu1
        Next Kazu0
        End Using
    End Sub

    ''' <summary>
    ''' Parks every ring slot at (3830, 360), beyond the right edge Move checks, and zeroes speed,
    ''' angle and the other per-slot fields, leaving the flag at 0.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_C_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX
                ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = 360
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ' Resetting this counter restarts the pattern, so the first ring goes out on the tenth
            ' qualifying Set call after Init.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub

    ''' <summary>
    ''' Launches one ring slot, but only if that slot is idle. An active slot is left untouched, so
    ''' a ring whose earlier bullets are still flying is launched only in part. The start point
    ''' depends on the enemy number and is set only while m_Back_No is 1 to 7. In any case no branch
    ''' covers, the position keeps its parked value; that x of 3830 is past 1340, so the first Move
    ''' call parks and frees the slot again.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' And binds tighter than Or in Visual Basic, so this reads as enemies 0 to 18 or
                ' 22 to 27. Each starts 15 px right of and below the enemy's position.
                If Kazu0 >= 0 And Kazu0 <= 18 Or Kazu0 >= 22 And Kazu0 <= 27 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 = 19 Then
                    ' The offsets sum to x = Px - 91 - 13*Rt1_2 + 355*cos(θ) and y = Py + 66 +
                    ' 355*sin(θ), with θ = 30 + 11*Rt1_2 + 4*Rt1_3 degrees: a point on a 355 px
                    ' circle. With both Rt values at 0, θ = 30, giving about (Px + 216, Py + 244).
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 - 101 + 29 - 120 - 75 - 258 + 130 - 13 * ch_Teki1_1_Rt1_2(Kazu0) + 355 + 355 * Math.Cos((30 + 11 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180.0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 - 21 + 45 + 37 + 24 + 10 + 25 + 355 * Math.Sin((30 + 11 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180.0)
                End If
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ' Sums to x = Px + 16 + 178*cos(θ) and y = Py + 42 + 178*sin(θ), with θ = 40 +
                    ' 10*Rt1_2 + 4*Rt1_3 degrees.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 147 + 178 + 178 * Math.Cos((40 + 10 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180.0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 35 + 22 + 178 * Math.Sin((40 + 10 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0)) * Math.PI / 180.0)
                End If
                ' Offsets add to Px - 562 and Py + 80.
                If Kazu0 = 28 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 - 298 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 72 + 23 + 27
                End If
                If Kazu0 = 29 Or Kazu0 = 30 Then
                    ' Sums to x = Px - 64 - 2*Rt1_3 and y = Py - 26 + Rt1_4.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 69 + 20 - 2 * ch_Teki1_1_Rt1_3(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 41 + 1 * ch_Teki1_1_Rt1_4(Kazu0) + 30
                End If
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ' Sums to x = Px - 571 + 2*Rtk1_2 and y = Py - 82 - 2*Rtk1_2, so the origin
                    ' slides diagonally as Rtk1_2 changes.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 - 21 - 129 - 274 + 2 * ch_Teki1_1_Rtk1_2(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 22 + 45 + 21 - 2 * ch_Teki1_1_Rtk1_2(Kazu0) + 26
                End If
                If Kazu0 >= 39 And Kazu0 <= 42 Then
                    ' Sums to x = Px - 114 + 5*(Rt1_6 - Rt1_7) and y = Py + 52 + 4*(Rt1_3 + Rt1_4
                    ' - Rt1_2 - Rt1_5).
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 99 + 5 * ch_Teki1_1_Rt1_6(Kazu0) - 5 * ch_Teki1_1_Rt1_7(Kazu0)
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) - 4 * ch_Teki1_1_Rt1_5(Kazu0) + 30
                End If
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ' Sums to x = Px - 624 and y = Py + 55 - 8*Rt1_5.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39 - 31 - 85 - 88 - 207
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 45 + 35 - 46 + 84 - 8 * ch_Teki1_1_Rt1_5(Kazu0) + 22
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' Sums to x = Px - 515 + 4*Rt1_10 and y = Py - 70.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 225 - 73 - 181 + 4 * ch_Teki1_1_Rt1_10(Kazu0) - 256
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 36 - 47 + 93 + 30
                End If
            End If
            ' dx and dy share one value, so each bullet moves 16 px per call along its angle dr.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each block of 18 slots is one full ring: slot n within the block gets 20n degrees
            ' plus 180, covering the circle in 20-degree steps. Slot 0 heads left (cos π = -1),
            ' and slot 9, at 360 degrees, heads right. Slot 4, at 260 degrees, heads mostly
            ' upward, because its sin is negative and screen y grows downward.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180.0 + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180.0 + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180.0 + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180.0 + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180.0 + Math.PI
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180.0 + Math.PI
            End If
            ' The per-launch fields are reset and the flag is set to 1 last, which hands the slot
            ' to Move.
            ch_Teki1_1_V18_108_En_C_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Rings fire only while m_Back_No is 1 to 7, and only for enemies 0-30, 34-45 and 56. Each call
    ''' advances the enemy's counter. Rings go out at counts 10, 15, 30, 35, 50 and 55, as pairs 5
    ''' calls apart.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_C_Val0_0_0(ByVal Kazu0 As Integer)
        ' Within the parentheses And binds tighter than Or, giving enemies 0-30, 34-45 and
        ' ch_Teki1_1_MAX. For any other enemy or stage the counter stays frozen.
        If m_Back_No >= 1 And m_Back_No <= 7 And (Kazu0 >= 0 And Kazu0 <= 30 Or Kazu0 >= 34 And Kazu0 <= 45 Or Kazu0 = ch_Teki1_1_MAX) Then
            ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) += 1
            ' Each block calls Put once for every slot of one ring, here slots 0 to 17.
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 10 Then
                For Kazu1 As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 15 Then
                For Kazu1 As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 30 Then
                For Kazu1 As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 35 Then
                For Kazu1 As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 50 Then
                For Kazu1 As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 55 Then
                For Kazu1 As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_C_Val0_0_0(Kazu0, Kazu1)
                Next Kazu1
            End If
            ' Both paths reset at 200, so the counter cycles with a period of 200 calls. After
            ' reaching 200 it becomes 0, the next call makes it 1, and the first ring of the new
            ' cycle fires on the tenth call.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs once per tick over every enemy and slot. It moves each active bullet, frees the bullet
    ''' once it leaves the play area, then tests it against the player.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_C_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX
                If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Example: slot 0, with dr = π, moves 16 px left and, apart from rounding in
                    ' Math.Sin, not at all in y.
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1))
                    '10/1
                    ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(Kazu0, Kazu1))
                    '10/1
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) >= 780 Then
                        ' The bounds are inclusive, so x at -60 or 1340 already counts as out. The
                        ' bullet is parked beyond the right edge, its speed is zeroed, and the
                        ' slot is freed for the next Put.
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) = 355
                        '10/5
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        '10/5
                        ch_Teki1_1_V18_108_En_C_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' The hit test sees the position after this call's move.
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) > 0 Then ' 画面
                        ' The test runs whenever the player's Active flag is 1 or its BonBon flag
                        ' is still 0.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 px wide (Px + 20 to Px + 50) and 40 px tall (Py +
                            ' 30 to Py + 70), edges included, measured from the player's position.
                            If ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_C_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then ' 相対
                                If ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_C_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ' The bullet stays active after a hit and keeps flying, and
                                    ' this method never clears the flag.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub

End Class
