' Runs two families of projectile slots stored in two-dimensional arrays indexed by a ch_Teki1_1
' row and a slot number: the D_V1 family has 20 slots per row and the V3 family has 60. In each
' family, a Set routine advances a per-row counter on every call and, at fixed counter values,
' hands slot numbers to a Put routine. Put places an inactive slot at an offset from that row's
' ch_Teki1_1_Px/Py and marks it active. A Move routine then steers each active slot by its pass
' counter drt and advances it by speed times the cosine and sine of its heading dr. Move parks a
' slot at (3830, 355) once it leaves bounds, and sets ch_Jiki1_1_BonBon when the slot enters a box
' around ch_Jiki1_1_Px/Py. DrawTeki1_1_D_V1_Val3_0_0 paints D_V1 slots rotated to their heading,
' and InitTeki1_1_V3_Val0_0_0 returns every V3 slot and counter to its parked, zeroed state.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
	
    
    '---------------------------------------------------------
    '敵キャラクタ1_1 配列データ ---2 引数2
    '---------------------------------------------------------
    Private Sub PutTeki1_1_D_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' Only an inactive slot is initialised, so a counter match for a slot that is still flying
        ' is ignored rather than restarting it.
        If ch_Teki1_1_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ' With the constants folded, the spawn point is (Px - 121, Py + 66) relative
                    ' to the row's position; otherwise x and y are left as they were.
                    ch_Teki1_1_D_V1_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 -129 + 53
                    ch_Teki1_1_D_V1_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 + 122
                End If
            End If
            If Kazu1 >= 0 And Kazu1 <= (20 - 1) Then
                ' Speed is 10 pixels per Move pass, scaled on each axis by the cosine and sine of
                ' dr.
                ch_Teki1_1_D_V1_Val3_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_D_V1_Val3_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= (20 - 1) Then
                ' A heading of pi points toward decreasing x; MoveTeki1_1_D_V1_Val3_0_0 overwrites
                ' it on its first pass, when drt becomes 1.
                ch_Teki1_1_D_V1_Val3_0_0_dr(Kazu0, Kazu1) = 3.14159265358979
            End If
            ' drt is the per-slot pass counter that selects the steering phase in the Move
            ' routine, so it must restart from 0 here.
            ch_Teki1_1_D_V1_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_D_V1_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_D_V1_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last makes the slot visible to the Move and Draw loops from their
            ' next pass.
            ch_Teki1_1_D_V1_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub SetPtn1Teki1_1_D_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        ' i + 3 * i is 4 * i, so slot i is put when the row counter equals 0, 4, 8 and so on.
        If ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_D_V1_Val3_0_0(Kazu0, i)
        End If
    End Sub

    Private Sub SetPtn5Teki1_1_D_V1_Val3_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu0) = 5 * i Then
            PutTeki1_1_D_V1_Val3_0_0(Kazu0, i)
        End If
    End Sub
    Private Sub SetTeki1_1_D_V1_Val3_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' The counter is raised before the comparisons, so after a reset to 0 the next value
            ' tested is 1.
            ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu0) += 1
            If Kazu0 >= 43 And Kazu0 <= 45 Then
                Dim i As Integer

                ' Over one cycle the counter values 5, 10, ..., 95 put slots 1 through 19 one at a
                ' time, five calls apart.
                For i = 0 To (20 - 1)
                    SetPtn5Teki1_1_D_V1_Val3_0_0(Kazu0, i)
                Next
                ' Resetting right after slot 19 is put at 95 gives a 95-call cycle; a slot still
                ' in flight when its turn returns is skipped by Put's active check.
                If ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_D_V1_Val3_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    Private Sub MoveTeki1_1_D_V1_Val3_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Every row up to ch_Teki1_1_MAX is scanned, and steering applies only to rows 43 to 45;
        ' any other active slot still moves, leaves bounds and tests for hits.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To (20 - 1)
                If ch_Teki1_1_D_V1_Val3_0_0_active(i, j) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i >= 43 And i <= 45 Then
                            ' drt counts passes since the slot was put; the phases below read it
                            ' after this increment, so the first pass sees 1.
                            ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                If ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) >= 1 And ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) <= 3 Then
                                    ' 2.26892802759263 rad is 130 degrees, so for drt 1 to 3 the
                                    ' slot moves about -6.4 in x and +7.7 in y per pass at speed
                                    ' 10.
                                    ch_Teki1_1_D_V1_Val3_0_0_dr(i, j) = 2.26892802759263
                                End If
                                If ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) >= 4 And ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) <= 13 Then
                                    ' Over drt 4 to 13 the heading grows by 5 degrees per pass,
                                    ' ten passes in all, turning 130 degrees into 180 degrees.
                                    ch_Teki1_1_D_V1_Val3_0_0_dr(i, j) += 5 * 3.14159265358979 / 180
                                End If
                                If ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) >= 14 And ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) <= 400 Then
                                    ' From drt 14 the heading is pinned to pi, so the slot travels
                                    ' straight toward smaller x.
                                    ch_Teki1_1_D_V1_Val3_0_0_dr(i, j) = 3.14159265358979
                                End If
                                If ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) >= 401 Then
                                    ' Setting drt to 3 means the next pass sees 4, so the 5-degree
                                    ' turn replays, this time starting from pi, until drt 14 pins
                                    ' it to pi again.
                                    ch_Teki1_1_D_V1_Val3_0_0_drt(i, j) = 3
                                End If
                            End If
                        End If
                    End If
                    ' With dr = pi, x drops by 10 and y changes by about 0 each pass.
                    ch_Teki1_1_D_V1_Val3_0_0_x(i, j) += ch_Teki1_1_D_V1_Val3_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_D_V1_Val3_0_0_dr(i, j))
                    ch_Teki1_1_D_V1_Val3_0_0_y(i, j) += ch_Teki1_1_D_V1_Val3_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_D_V1_Val3_0_0_dr(i, j))
                    ' Leaving the box x -130 to 1410 or y -60 to 780 parks the slot, stops it and
                    ' clears active so Put can reuse it.
                    If ch_Teki1_1_D_V1_Val3_0_0_x(i, j) <= -130 Or ch_Teki1_1_D_V1_Val3_0_0_x(i, j) >= 1410 Or ch_Teki1_1_D_V1_Val3_0_0_y(i, j) <= -60 Or ch_Teki1_1_D_V1_Val3_0_0_y(i, j) >= 780 Then
                        ch_Teki1_1_D_V1_Val3_0_0_x(i, j) = 3830
                        ch_Teki1_1_D_V1_Val3_0_0_y(i, j) = 355
                        ch_Teki1_1_D_V1_Val3_0_0_dx(i, j) = 0
                        ch_Teki1_1_D_V1_Val3_0_0_dy(i, j) = 0
                        ch_Teki1_1_D_V1_Val3_0_0_active(i, j) = 0
                    End If
                    ' Only slots with positive x are tested; this follows the bounds check, so a
                    ' slot parked this pass is tested at (3830, 355).
                    If ch_Teki1_1_D_V1_Val3_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px+20 to Px+50 in x and Py+30 to Py+70 in y; with
                            ' Px = 100 and Py = 200, a slot at (130, 250) sets ch_Jiki1_1_BonBon
                            ' to 1.
                            If ch_Teki1_1_D_V1_Val3_0_0_x(i, j) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_D_V1_Val3_0_0_x(i, j) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_D_V1_Val3_0_0_y(i, j) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_D_V1_Val3_0_0_y(i, j) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
    Private Sub DrawTeki1_1_D_V1_Val3_0_0(ByVal CanvasWork As Bitmap)
        ' Only rows 43 to 45 are drawn, the same rows that Put positions and Move steers.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            Dim i As Integer
            Dim j As Integer

            For i = 43 To 45
                For j = 0 To (20 - 1)
                    If ch_Teki1_1_D_V1_Val3_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        ' The angle in degrees is 180 plus the heading converted from radians,
                        ' rounded by CInt: a heading of pi gives 360 and one of 130 degrees gives
                        ' 310. The pivot is the slot's own point, so the sprite turns in place.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val3_0_0_dr(i, j) * 180 / Math.PI), New Drawing.Point(ch_Teki1_1_D_V1_Val3_0_0_x(i, j), ch_Teki1_1_D_V1_Val3_0_0_y(i, j)))
                        ' A new Graphics with its own Transform is made for each slot, so
                        ' rotations never carry over between slots; the Graphics and Matrix are
                        ' both disposed after the draw.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' The 54 by 24 source region is centred on the slot's point by subtracting
                        ' half its width and height, 27 and 12.
                        g.DrawImage(PicSt3_Sfs2_3_Val01.Image, New Drawing.Rectangle(New Drawing.Point(ch_Teki1_1_D_V1_Val3_0_0_x(i, j) - 27, ch_Teki1_1_D_V1_Val3_0_0_y(i, j) - 12), New Drawing.Size(54, 24)), New Drawing.Rectangle(New Drawing.Point(0, 0), New Drawing.Size(54, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    
    '---------------------------------------------------------
    '敵キャラクタ1_1 配列データ ---3 引数2 Randam定数3  X=3830,Y=355
    '---------------------------------------------------------
    Private Sub InitTeki1_1_V3_Val0_0_0()
        ' Every one of the 60 slots in each row from 0 to ch_Teki1_1_MAX is parked at (3830, 355),
        ' stopped and made inactive, and each row's counter returns to 0.
        Dim i As Integer
        Dim j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To (60 - 1)
                ch_Teki1_1_V3_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_V3_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(i, j
                                                  ) = 0
                ch_Teki1_1_V3_Val0_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_V3_Val0_0_0_cnt(i) = 0
        Next

    End Sub

    Private Sub PutTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' As in the D_V1 family, only an inactive slot is placed, so a slot still in flight when
        ' its counter value comes round again keeps moving.
        If ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 9 And Kazu0 <= 18 Then
                    ' Folded, rows 9 to 18 spawn at (Px - 15, Py + 15) and row 19 at (Px - 152, Py
                    ' - 45).
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 30
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If Kazu0 = 19 Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 51 - 101
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 54 - 21 + 30
                End If
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ' The angle is 40 + 10*Rt1_2 + 4*Rt1_3 degrees on a circle of radius 178
                    ' around (Px + 16, Py + 42); with both Rt values 0 the point is about (Px +
                    ' 152.4, Py + 156.4).
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 147 + 178 + 178 * Math.Cos((180 + (-140 + 10 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0))) * Math.PI / 180)
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 35 + 22 + 178 * Math.Sin((180 + (-140 + 10 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0))) * Math.PI / 180)
                End If
                If Kazu0 >= 31 And Kazu0 <= (33) Then
                    ' Rows 31 to 33 spawn at (Px - 46, Py - 37), and rows 34 to 38 at (Px - 230,
                    ' Py + 13).
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 184
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 81
                End If
                If Kazu0 >= 34 And Kazu0 <= (38) Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 131
                End If
                If Kazu0 >= 39 And Kazu0 <= (42) Then
                    ' Folded, x is Px - 114 + 5*(Rt1_6 - Rt1_7) and y is Py + 52 + 4*(Rt1_3 -
                    ' Rt1_2 + Rt1_4 - Rt1_5), so those per-row values shift the spawn in 5- and
                    ' 4-pixel steps.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 99 + 5 * ch_Teki1_1_Rt1_6(Kazu0) - 5 * ch_Teki1_1_Rt1_7(Kazu0)
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 + 37 - 4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) + 4 * ch_Teki1_1_Rt1_4(Kazu0) - 4 * ch_Teki1_1_Rt1_5(Kazu0) + 30
                End If
                If Kazu0 >= 43 And Kazu0 <= (45) Then
                    ' Folded, rows 43 to 45 spawn at (Px - 417, Py - 6).
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39 - 31 - 85 - 88
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 45 + 35 - 46 + 45
                End If
                ' This test comes last, so for row ch_Teki1_1_MAX it overrides any earlier range
                ' that also matched.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 131
                End If
            End If
            ' These are set whatever the row or background: speed 15 per pass and a starting
            ' heading of pi that Move replaces on its first pass.
            ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
            ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
            ch_Teki1_1_V3_Val0_0_0_dr(Kazu0, Kazu1) = 3.14159265358979
            ch_Teki1_1_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Private Sub Set_Put1_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Slot ie1 is put when the row counter equals 5 + 5 * ie1, that is 5, 10, ..., 100 for ie1
        ' 0 to 19.
        If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
        End If

    End Sub


    Private Sub Set_Put3_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
            ' Slots ie1, 20 + ie1 and 40 + ie1 fire together; Move gives these three bands base
            ' headings of 180, 188 and 172 degrees, producing a three-way spread.
            PutTeki1_1_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If

    End Sub


    Private Sub SetTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer)


        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' Counting runs only for rows 8 to 21, 31 to 45 and ch_Teki1_1_MAX.
            If (Kazu0 >= 8 And Kazu0 <= 21) Or (Kazu0 >= 31 And Kazu0 <= 45) Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) += 1
                Dim i As Integer

                For i = 0 To (20 - 1)
                    Set_Put3_Teki1_1_V3_Val0_0_0(Kazu0, i)
                Next

                ' Resetting at 200 makes a 200-call cycle: twenty volleys five calls apart during
                ' the first 100 calls fill all 60 slots, then 100 calls pass with no new slots.
                If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    Private Sub MovePtnTeki1_1_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        ' For drt 1 to 300 the heading is held at Suuji1 degrees, so the slot flies straight.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * 3.14159265358979 / 180
        End If

        ' After 300 passes drt returns to 0; the caller's increment makes it 1 again and the same
        ' heading is reapplied.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    Private Sub MovePtnTeki1_1_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        ' For the first five passes the heading is Suuji1 degrees; from drt 6 it turns by Suuji2
        ' degrees per pass.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * 3.14159265358979 / 180
        End If
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ' The turn accumulates: with Suuji1 = 180 and Suuji2 = -1, drt 100 gives 180 - 95 = 85
            ' degrees.
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * 3.14159265358979 / 180
        End If

        ' Resetting drt makes the next pass see 1, snapping the heading back to Suuji1 and
        ' restarting the curve.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    Private Sub MoveTeki1_1_V3_Val0_0_0()
        Dim i As Integer
        Dim j As Integer

        ' Each active slot in every row is moved, while only the row groups below get a heading
        ' update, always with band offsets of 0, +8 and -8 degrees for slots 0-19, 20-39 and
        ' 40-59.
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To (60 - 1)
                If ch_Teki1_1_V3_Val0_0_0_active(i, j) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Rows 9 to 19 and ch_Teki1_1_MAX fly straight along their band heading.
                        If (i >= 9 And i <= 19 Or i = ch_Teki1_1_MAX) Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n24_25(i, j, 180)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n24_25(i, j, 180 + 8)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n24_25(i, j, 180 - 8)
                            End If
                        End If

                        ' Rows 20, 39 and 41 turn by -1 degree per pass after the first five; rows
                        ' 21, 40 and 42 turn by +1.
                        If i = 20 Or i = 39 Or i = 41 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180, -1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 + 8, -1)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 - 8, -1)
                            End If
                        End If

                        If i = 21 Or i = 40 Or i = 42 Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180, +1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 + 8, +1)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 - 8, +1)
                            End If
                        End If


                        ' Rows 31 to 33 turn by +1 and rows 34 to 38 by -1 degree per pass.
                        If i >= 31 And i <= (33) Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180, +1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 + 8, +1)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 - 8, +1)
                            End If
                        End If

                        If i >= 34 And i <= (38) Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180, -1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 + 8, -1)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 - 8, -1)
                            End If
                        End If

                        ' A turn of 0 keeps the heading at the band angle, so these rows fly
                        ' straight through the curving routine.
                        If i >= 43 And i <= (45) Then
                            ch_Teki1_1_V3_Val0_0_0_drt(i, j) += 1
                            If j >= 0 And j <= (20 - 1) Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180, +0)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 + 8, +0)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val0_0_0_n56(i, j, 180 - 8, +0)
                            End If
                        End If
                    End If
                    ' At speed 15 and 188 degrees a slot moves about -14.85 in x and -2.09 in y
                    ' per pass; at 172 degrees y changes by about +2.09 instead.
                    ch_Teki1_1_V3_Val0_0_0_x(i, j) += ch_Teki1_1_V3_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V3_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V3_Val0_0_0_y(i, j) += ch_Teki1_1_V3_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V3_Val0_0_0_dr(i, j))
                    ' Bounds are wider than the screen, most of all in y (-600 to 1320), so
                    ' curving shots travel further off the visible area before being parked.
                    If ch_Teki1_1_V3_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_V3_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V3_Val0_0_0_y(i, j) <= -600 Or ch_Teki1_1_V3_Val0_0_0_y(i, j) >= 1320 Then
                        ' Parking is the same as in the D_V1 family, clearing active so
                        ' PutTeki1_1_V3_Val0_0_0 can reuse the slot.
                        ch_Teki1_1_V3_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_V3_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_V3_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V3_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V3_Val0_0_0_active(i, j) = 0
                    End If
                    If ch_Teki1_1_V3_Val0_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' This box is wider in x (Px+30 to Px+70) and shorter in y (Py+20 to
                            ' Py+40) than the D_V1 one.
                            If ch_Teki1_1_V3_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If

            Next
        Next

    End Sub
    
End Class
