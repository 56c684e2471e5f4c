' Runs three families of enemy ring shots. Each family keeps one counter per enemy row, and a Set
' routine advances it. A Put routine launches one shot slot, a Move routine steps live shots and
' tests them against the player's box, and a Draw routine paints the first two families onto a
' bitmap. Shot state sits in parallel two-dimensional arrays indexed by enemy row and slot. The
' active flag decides whether Move and Draw see a slot and whether Put may reuse it, and Move
' frees a slot once its shot leaves the field. Launching and drawing depend on m_Back_No being 1
' to 7, but Move runs whatever its value.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Launches shot slot Kazu1 of enemy row Kazu0 only when that slot is idle, so a ring never
    ''' restarts a shot still in flight. When the slot is busy, nothing changes.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_T_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_T_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The start point comes from the enemy's Px and Py only while m_Back_No is 1 to 7.
            ' Otherwise, and for a row not matched below, x and y keep whatever they held, such as
            ' the parked spot from the shot's last exit.
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' Row 28 starts the shot at Px + 383, the sum of −115 + 28 + 17 + 13 + 440.
                If Kazu0 = 28 Then

                    ch_Teki1_1_V18_108_En_T_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 + 28 + 17 + 13 + 440
                    ' Summing the offsets gives Py - 239.
                    ch_Teki1_1_V18_108_En_T_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 - 110 + 23
                End If

                ' Rows 31 to 33 start the shot at Px − 230 and Py + 14.
                If Kazu0 >= 31 And Kazu0 <= 33 Then

                    ch_Teki1_1_V18_108_En_T_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230
                    ch_Teki1_1_V18_108_En_T_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 132
                End If

                ' This test runs last, so if row ch_Teki1_1_MAX also matched a row above, these
                ' values win. x is Px − 169 and y is Py − 195 + 2 × ch_Teki1_1_Rt1_10(Kazu0); with
                ' Rt1_10 at 10, y is Py − 175.
                If Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_V18_108_En_T_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 225 - 73 - 91
                    ch_Teki1_1_V18_108_En_T_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 36 - 149 + 2 * ch_Teki1_1_Rt1_10(Kazu0) + 100
                End If
            End If

            ' Every slot from 0 to 107 gets speed 16 on both axes, and Move scales these by cos
            ' and sin of dr. A Kazu1 outside 0 to 107 keeps its old dx, dy and dr but is still
            ' marked active below.
            If Kazu1 >= 0 And Kazu1 <= 107 Then

                ch_Teki1_1_V18_108_En_T_Val1_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_T_Val1_0_0_dy(Kazu0, Kazu1) = 16
            End If

            ' The 108 slots form six rings of 18. Within a ring each slot turns 20 degrees
            ' further, starting from π, so the 18 shots cover the full circle. For example, Kazu1
            ' = 22 is the fifth slot of the second ring, which gives 80 degrees and dr = 80π/180 +
            ' π ≈ 4.54 rad, or 260 degrees.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI

            ' Each launch clears drt, acnt and the bonbon fields and sets stf to 1. Move and Draw
            ' here read none of them.
            ch_Teki1_1_V18_108_En_T_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val1_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active makes the slot visible to Move and Draw, and it blocks Put from
            ' relaunching the slot until Move parks it.
            ch_Teki1_1_V18_108_En_T_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Runs once per call for an enemy row. It advances that row's counter and, at counts 10, 15,
    ''' 30, 35, 50 and 55, launches the matching ring of 18 slots through Put.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_T_Val1_0_0(ByVal Kazu0 As Integer)

        ' Firing runs only when m_Back_No is 1 to 7 and Kazu0 is ch_Teki1_1_MAX. Any other
        ' enemy index or background leaves the counter unchanged.
        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = ch_Teki1_1_MAX Then

            ' The counter counts calls, so ring timing is measured in calls. Each pair of rings
            ' goes off 5 calls apart, and 15 calls pass before the next pair.
            ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 10 Then
                For I As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 15 Then
                For I As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 30 Then
                For I As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 35 Then
                For I As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 50 Then
                For I As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 55 Then
                For I As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_T_Val1_0_0(Kazu0, I)
                Next
            End If

            ' Both branches reset at 200, so the counter runs 1 to 200 and back to 0, and the
            ' six-ring burst repeats every 200 calls. A slot still in flight when its ring comes
            ' round again is skipped by Put.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub
    ''' <summary>
    ''' Steps every active shot of every enemy row, not only row ch_Teki1_1_MAX.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_T_Val1_0_0()
        For I As Integer = 0 To ch_Teki1_1_MAX
            For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX
                If ch_Teki1_1_V18_108_En_T_Val1_0_0_active(I, J) = 1 Then

                    ' Each call moves the shot in polar form. With dx = dy = 16 and dr = π, cos
                    ' gives −1 and sin about 0, so the shot moves 16 units toward negative x.
                    ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) += ch_Teki1_1_V18_108_En_T_Val1_0_0_dx(I, J) * Math.Cos(ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(I, J))
                    ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) += ch_Teki1_1_V18_108_En_T_Val1_0_0_dy(I, J) * Math.Sin(ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(I, J))

                    ' A shot at or beyond −60 or 1340 in x, or −60 or 780 in y, is parked at
                    ' (3830, 355) with zero speed and marked inactive, which lets Put reuse its
                    ' slot.
                    If ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) <= -60 Or ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) >= 1340 Or ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) <= -60 Or ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) >= 780 Then
                        ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) = 3830
                        ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) = 355
                        ch_Teki1_1_V18_108_En_T_Val1_0_0_dx(I, J) = 0
                        ch_Teki1_1_V18_108_En_T_Val1_0_0_dy(I, J) = 0
                        ch_Teki1_1_V18_108_En_T_Val1_0_0_active(I, J) = 0

                    End If

                    ' The hit test runs in the same pass, after the bounds test, on the updated
                    ' position. A hit needs the player to be active or ch_Jiki1_1_BonBon to be 0,
                    ' with the shot inside x = Px + 20 to Px + 50 and y = Py + 30 to Py + 70. A
                    ' hit sets ch_Jiki1_1_BonBon to 1 and leaves the shot active.
                    If ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) <= (ch_Jiki1_1_Px + 50) Then
                                If ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) <= (ch_Jiki1_1_Py + 70) Then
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
    ''' Paints live shots of row ch_Teki1_1_MAX only, and only while m_Back_No is 1 to 7. Shots of
    ''' other rows move and can hit but are not drawn here.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_T_Val1_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For I As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val1_0_0_active(I, J) = 1 Then
                        Dim G As Graphics, matrix As New Drawing2D.Matrix
                        ' The turn in degrees is CInt((135 + dr) × 180 / π), rounded to a whole
                        ' number. It is applied about the shot's own position, so the sprite turns
                        ' in place.
                        matrix.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(I, J)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J), ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J)))
                        ' A new Graphics and Matrix are made for each shot and both are disposed
                        ' after drawing, so no transform carries over to the next shot.
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        ' The 54 × 20 source is drawn centred on (x, y) by moving its corner back
                        ' half its size, 27 across and 10 down.
                        G.DrawImage(PicSt3_Fbs0_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_T_Val1_0_0_x(I, J) - 54 / 2, ch_Teki1_1_V18_108_En_T_Val1_0_0_y(I, J) - 20 / 2), New Size(54, 20)), New Rectangle(0, 0, 54, 20), GraphicsUnit.Pixel)
                        G.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Parks every slot of every row at (3830, 360) with motion and flags zeroed. It also clears
    ''' each row's counter, so the next Set call counts the burst from 1.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_T_Val2_0_0()
        For I As Integer = 0 To ch_Teki1_1_MAX
            For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX
                ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) = 3830
                ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) = 360
                ch_Teki1_1_V18_108_En_T_Val2_0_0_dx(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_dy(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_drt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_acnt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_stf(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon_cnt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val2_0_0_active(I, J) = 0
            Next
            ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(I) = 0
        Next
    End Sub

    ''' <summary>
    ''' Follows the first family's launch rules, but only row ch_Teki1_1_MAX gets a start point, at
    ''' Px − 230 and Py + 13. Any other row or background keeps the previous x and y.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_T_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_T_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_V18_108_En_T_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230
                    ch_Teki1_1_V18_108_En_T_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 131
                End If

            End If

            ' Speed and the 20-degree ring directions match the first family, so both families
            ' fire along the same 18 directions and differ only in origin.
            If Kazu1 >= 0 And Kazu1 <= 107 Then

                ch_Teki1_1_V18_108_En_T_Val2_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_T_Val2_0_0_dy(Kazu0, Kazu1) = 16

            End If

            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI

            ch_Teki1_1_V18_108_En_T_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val2_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Uses the first family's schedule on its own counter: rings at counts 10, 15, 30, 35, 50 and
    ''' 55, and a wrap at 200. The two families stay in step only if both Set routines are called
    ''' equally often for the row.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_T_Val2_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = ch_Teki1_1_MAX Then

            ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 10 Then
                For I As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 15 Then
                For I As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 30 Then
                For I As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 35 Then
                For I As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 50 Then
                For I As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 55 Then
                For I As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_T_Val2_0_0(Kazu0, I)
                Next
            End If

            ' Either branch resets at 200, so the burst repeats every 200 calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val2_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub
    ''' <summary>
    ''' Uses the same stepping, parking and player hit box as the first family's Move, applied to
    ''' this family's arrays.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_T_Val2_0_0()
        For I As Integer = 0 To ch_Teki1_1_MAX
            For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX
                If ch_Teki1_1_V18_108_En_T_Val2_0_0_active(I, J) = 1 Then

                    ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) += ch_Teki1_1_V18_108_En_T_Val2_0_0_dx(I, J) * Math.Cos(ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(I, J))
                    ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) += ch_Teki1_1_V18_108_En_T_Val2_0_0_dy(I, J) * Math.Sin(ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(I, J))

                    ' Parks at y = 355 rather than the 360 that Init uses. While m_Back_No is 1 to
                    ' 7, Put overwrites both x and y when it relaunches row ch_Teki1_1_MAX.
                    If ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) <= -60 Or ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) >= 1340 Or ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) <= -60 Or ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) >= 780 Then
                        ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) = 3830
                        ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) = 355
                        ch_Teki1_1_V18_108_En_T_Val2_0_0_dx(I, J) = 0
                        ch_Teki1_1_V18_108_En_T_Val2_0_0_dy(I, J) = 0
                        ch_Teki1_1_V18_108_En_T_Val2_0_0_active(I, J) = 0

                    End If

                    ' Hit gating and the player box match the first family, and a hit leaves the
                    ' shot active.
                    If ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) <= (ch_Jiki1_1_Px + 50) Then
                                If ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) <= (ch_Jiki1_1_Py + 70) Then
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
    ''' Draws like the first family, but with a 52 × 18 sprite centred by moving its corner back 26
    ''' and 9.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_T_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For I As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val2_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val2_0_0_active(I, J) = 1 Then
                        Dim G As Graphics, matrix As New Drawing2D.Matrix
                        ' The angle is worked out as in the first family, from dr alone, so shots
                        ' in the same direction in both families turn alike.
                        matrix.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_T_Val2_0_0_dr(I, J)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J), ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J)))
                        G = Graphics.FromImage(CanvasWork)
                        G.Transform = matrix
                        G.DrawImage(PicSt3_J03_Robo00_Val08.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_T_Val2_0_0_x(I, J) - 52 / 2, ch_Teki1_1_V18_108_En_T_Val2_0_0_y(I, J) - 18 / 2), New Size(52, 18)), New Rectangle(0, 0, 52, 18), GraphicsUnit.Pixel)
                        G.Dispose()
                        matrix.Dispose()
                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets the third family's slots and counters just as the second family's Init does, parking
    ''' slots at (3830, 360).
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_T_Val3_0_0()
        For I As Integer = 0 To ch_Teki1_1_MAX
            For J As Integer = 0 To ch_Teki1_1_V18_108_En_T_Val3_0_0_MAX
                ch_Teki1_1_V18_108_En_T_Val3_0_0_x(I, J) = 3830
                ch_Teki1_1_V18_108_En_T_Val3_0_0_y(I, J) = 360
                ch_Teki1_1_V18_108_En_T_Val3_0_0_dx(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_dy(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_drt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_acnt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_stf(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon_cnt(I, J) = 0
                ch_Teki1_1_V18_108_En_T_Val3_0_0_active(I, J) = 0
            Next
            ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(I) = 0
        Next
    End Sub

    ''' <summary>
    ''' Launches a third-family shot. Row ch_Teki1_1_MAX starts at Px − 148 (−230 + 82) and Py + 93
    ''' (−118 + 211), and other rows keep their previous position.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_T_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V18_108_En_T_Val3_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If Kazu0 = ch_Teki1_1_MAX Then

                    ch_Teki1_1_V18_108_En_T_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 82
                    ch_Teki1_1_V18_108_En_T_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 211
                End If

            End If

            ' Speed is 16 on each axis, as in the other families.
            If Kazu1 >= 0 And Kazu1 <= 107 Then

                ch_Teki1_1_V18_108_En_T_Val3_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_T_Val3_0_0_dy(Kazu0, Kazu1) = 16

            End If

            ' Uses the same six rings of 18 directions starting at π. For example, Kazu1 = 107 is
            ' the last slot of the sixth ring: 20 × 17 = 340 degrees, so dr = 340π/180 + π ≈ 9.08
            ' rad.
            If Kazu1 >= 0 And Kazu1 <= 17 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 18 And Kazu1 <= 35 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 36 And Kazu1 <= 53 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 54 And Kazu1 <= 71 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 72 And Kazu1 <= 89 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            If Kazu1 >= 90 And Kazu1 <= 107 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI

            ch_Teki1_1_V18_108_En_T_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val3_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Active is set after the other fields, so this slot is refused by later Put calls
            ' until it is cleared.
            ch_Teki1_1_V18_108_En_T_Val3_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Fires the third family's rings on the same counts as the other two, using its own counter.
    ''' Nothing happens unless m_Back_No is 1 to 7 and Kazu0 is ch_Teki1_1_MAX.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_T_Val3_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = ch_Teki1_1_MAX Then

            ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) += 1

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 10 Then
                For I As Integer = 0 To 17
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 15 Then
                For I As Integer = 18 To 35
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 30 Then
                For I As Integer = 36 To 53
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 35 Then
                For I As Integer = 54 To 71
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 50 Then
                For I As Integer = 72 To 89
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 55 Then
                For I As Integer = 90 To 107
                    PutTeki1_1_V18_108_En_T_Val3_0_0(Kazu0, I)
                Next
            End If

            ' As in the other families, both branches reset at 200, so the cycle length is 200
            ' calls.
            If Kazu0 = 54 Or Kazu0 = 55 Then
                If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 0
            Else
                If ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V18_108_En_T_Val3_0_0_cnt(Kazu0) = 0
            End If

        End If

    End Sub

End Class
