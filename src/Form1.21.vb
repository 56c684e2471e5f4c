' Runs two families of enemy bullets, each stored in parallel arrays indexed by enemy number j and
' slot k, all acting only while m_Back_No is 1 to 7. Each Set call advances a per-enemy counter
' and offers each of 20 slots a chance to be placed, and Put fills a slot only when it is
' inactive. Each Move pass turns every active bullet's heading by a per-enemy step, advances its x
' and y from speed and heading, parks bullets that leave the screen bounds, and sets
' ch_Jiki1_1_BonBon when a bullet overlaps the box around ch_Jiki1_1_Px and ch_Jiki1_1_Py. The
' Draw method renders the Val0_0_0 family, rotating each sprite by the heading that Move left in
' dr. InitTeki1_1_U_V1_Val1_0_0 puts every Val1_0_0 slot in the parked, inactive state that Put
' expects.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '●キャラクタ(テキスタイプ1_1_U_v1)(ザコ)(弾_Val0_0_0)
    Private Sub SetTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' The counter advances on every call for any enemy, but only the enemies listed below
            ' ever reset it, so the other counters keep climbing.
            ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) += 1
            If (Kazu0 >= 9 And Kazu0 <= 21) _
            Or (Kazu0 = 28 Or Kazu0 = 29 Or Kazu0 = 30) _
            Or (Kazu0 >= 34 And Kazu0 <= 45) Then
                ' Each of the 20 slots gets its own check on the current count this tick.
                For i = 0 To 19 Step 1
                    SetPtn5Teki1_1_U_V1_Val0_0_0(Kazu0, i)
                Next
                ' 20 + 15 * 5 = 95. The reset comes after the slot checks, so a count of 95 is
                ' still seen by them before it drops back to 0.
                If ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) >= 20 + 15 * 5 Then
                    ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub
    Private Sub MoveTeki1_1_U_V1_Val0_0_0()

        For j = 0 To ch_Teki1_1_MAX Step 1
            For k = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX

                ' Inactive slots are skipped completely: they don't move, turn or take part in the
                ' hit test.
                If ch_Teki1_1_U_V1_Val0_0_0_active(j, k) = 1 Then

                    '移動角(dr)振り向き
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If (j >= 9 And j <= 18) _
                        Or (j = 29 Or j = 30) Then
                            ' drt is a per-slot tick counter that drives the turning phases below.
                            ' It advances even for slots above 19, which never turn.
                            ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                ' For ticks 1 to 3 the heading is pinned at pi radians (180
                                ' degrees). There cos is -1 and sin is about 0, so the bullet
                                ' moves straight toward lower x by dx per tick.
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                ' This range and the 14 to 400 range add the same 1.2 degrees per
                                ' tick, so turning is continuous from tick 4. After tick 13 the
                                ' heading is 180 + 10 * 1.2 = 192 degrees.
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 13 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(1.2 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(1.2 * Math.PI / 180.0)
                                End If
                                ' Resetting to 3 means the next increment gives 4, so the heading
                                ' is not pinned at 180 again and the turn continues for as long as
                                ' the bullet stays active.
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                        ' Same phases as above, turning 0.8 degrees per tick, so the heading
                        ' reaches 188 degrees after tick 13.
                        If j = 20 Or j = 21 Then
                            ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 13 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.8 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.8 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                        ' Turns 0.3 degrees per tick, which gives a much wider arc than the
                        ' 1.2-degree group.
                        If j = 28 Then
                            ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 13 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.3 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.3 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                        ' The three ranges together cover 34 to 45 without a gap, and all of them
                        ' use the same 0.3-degree step as enemy 28.
                        If (j >= 34 And j <= 38) _
                        Or (j >= 39 And j <= 42) _
                        Or (j >= 43 And j <= 45) Then
                            ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 13 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.3 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) += CDbl(0.3 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val0_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                    End If

                    ' dx scales the cosine and dy scales the sine separately. Screen y grows
                    ' downward, so a heading above 180 degrees has a negative sine and the bullet
                    ' drifts upward while it travels toward lower x.
                    ch_Teki1_1_U_V1_Val0_0_0_x(j, k) += ch_Teki1_1_U_V1_Val0_0_0_dx(j, k) * Math.Cos(ch_Teki1_1_U_V1_Val0_0_0_dr(j, k))
                    ch_Teki1_1_U_V1_Val0_0_0_y(j, k) += ch_Teki1_1_U_V1_Val0_0_0_dy(j, k) * Math.Sin(ch_Teki1_1_U_V1_Val0_0_0_dr(j, k))

                    ' Bullets are culled only once they are well past the edges, at 130 to the
                    ' left, 1410 to the right, 60 above and 780 below.
                    If ch_Teki1_1_U_V1_Val0_0_0_x(j, k) <= -130 _
                    Or ch_Teki1_1_U_V1_Val0_0_0_x(j, k) >= 1410 _
                    Or ch_Teki1_1_U_V1_Val0_0_0_y(j, k) <= -60 _
                    Or ch_Teki1_1_U_V1_Val0_0_0_y(j, k) >= 780 Then

                        ' Parks the bullet at the same coordinates Init uses and zeroes its speed.
                        ' This happens before the hit test below in the same pass, so a bullet
                        ' culled this tick is tested at the parked position.
                        ch_Teki1_1_U_V1_Val0_0_0_x(j, k) = 3830
                        ch_Teki1_1_U_V1_Val0_0_0_y(j, k) = 355
                        ch_Teki1_1_U_V1_Val0_0_0_dx(j, k) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_dy(j, k) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_active(j, k) = 0

                    End If
                    ' Only positive x is tested, so bullets at or left of x = 0 never register a
                    ' hit.
                    If ch_Teki1_1_U_V1_Val0_0_0_x(j, k) > 0 Then
                        ' VB's Or evaluates both sides. The test runs when ch_Jiki1_1_Active is 1,
                        ' or when ch_Jiki1_1_BonBon has not yet been set.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 wide (Px + 20 to Px + 50) and 40 tall (Py + 30 to
                            ' Py + 70). Only the bullet's centre point is compared, not its sprite
                            ' size.
                            If ch_Teki1_1_U_V1_Val0_0_0_x(j, k) >= ch_Jiki1_1_Px + 20 _
                            And ch_Teki1_1_U_V1_Val0_0_0_x(j, k) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_U_V1_Val0_0_0_y(j, k) >= ch_Jiki1_1_Py + 30 _
                                And ch_Teki1_1_U_V1_Val0_0_0_y(j, k) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the flag is set. The bullet stays active and keeps
                                    ' moving, and any number of overlapping bullets just set the
                                    ' same flag again.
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
    ''' Draws onto CanvasWork in three passes by enemy range. Each bullet is drawn centred on its x
    ''' and y, rotated about that point.
    ''' </summary>
    Private Sub DrawTeki1_1_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            '弾
            For j = 9 To 21 Step 1
                For k = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_U_V1_Val0_0_0_active(j, k) = 1 Then
                        ' The angle is 180 + dr converted to degrees, then rounded by CInt to
                        ' whole degrees. At launch, dr = pi gives 360, which is no rotation. At dr
                        ' = pi + 10 degrees it gives 370, a 10-degree clockwise turn on screen
                        ' that follows the up-and-left heading Move produces.
                        Dim MD0 As New System.Drawing.Drawing2D.Matrix
                        '斜め座標用
                        '半回転じゃないので逆になる
                        MD0.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k)), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k))))
                        ' A new Graphics is made for each bullet and disposed below, so one
                        ' bullet's rotation never carries over to the next.
                        Dim GR0 As Graphics = Graphics.FromImage(CanvasWork)
                        GR0.Transform = MD0

                        If j >= 9 And j <= 18 Then
                            ' The destination is 34 by 16 with an offset of half that size (17,
                            ' 8), so the image is centred on the rotation point. The source
                            ' rectangle takes the same size from the top-left of the image.
                            GR0.DrawImage(PicZak3y_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 17), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 8)), New Size(34, 16)), New Rectangle(New Point(0, 0), New Size(34, 16)), GraphicsUnit.Pixel)
                        End If
                        ' Enemies 20 and 21 use a 44 by 14 sprite, again offset by half its size.
                        If j = 20 Or j = 21 Then
                            '半回転
                            GR0.DrawImage(PicSt3_Sfs0_0_Op0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 22), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 7)), New Size(44, 14)), New Rectangle(New Point(0, 0), New Size(44, 14)), GraphicsUnit.Pixel)
                        End If
                        GR0.Dispose()
                        MD0.Dispose()

                    End If
                Next
            Next

            ' Second pass over enemies 28 to 30, built the same way with its own sprites.
            For j = 28 To 30 Step 1
                For k = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_U_V1_Val0_0_0_active(j, k) = 1 Then
                        Dim MD0 As New System.Drawing.Drawing2D.Matrix
                        '斜め座標用
                        '半回転じゃないので逆になる
                        MD0.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k)), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k))))
                        Dim GR0 As Graphics = Graphics.FromImage(CanvasWork)
                        GR0.Transform = MD0

                        ' The 60 by 20 sprite is offset by (30, 10), half its size, to centre it.
                        If j = 28 Then
                            '半回転
                            GR0.DrawImage(PicSt3_Sfs1_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 30), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 10)), New Size(60, 20)), New Rectangle(New Point(0, 0), New Size(60, 20)), GraphicsUnit.Pixel)
                        End If
                        If j = 29 Or j = 30 Then
                            '半回転
                            GR0.DrawImage(PicSt3_Sfs1_0_Op1_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 24), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 10)), New Size(48, 20)), New Rectangle(New Point(0, 0), New Size(48, 20)), GraphicsUnit.Pixel)
                        End If
                        GR0.Dispose()
                        MD0.Dispose()

                    End If
                Next
            Next

            '弾_Val0_0_0(S1_0.v04)
            For j = 34 To 45 Step 1
                ' Third pass over enemies 34 to 45, with one sprite for each of the three
                ' sub-ranges.
                For k = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_U_V1_Val0_0_0_active(j, k) = 1 Then
                        Dim MD0 As New System.Drawing.Drawing2D.Matrix
                        '斜め座標用
                        '半回転じゃないので逆になる
                        MD0.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(j, k) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k)), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k))))
                        Dim GR0 As Graphics = Graphics.FromImage(CanvasWork)
                        GR0.Transform = MD0

                        ' Each of the three sprites is offset by half its width and height, for
                        ' example (25, 10) for 50 by 20.
                        If j >= 34 And j <= 38 Then
                            GR0.DrawImage(PicSt3_S03_Robo0_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 25), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 10)), New Size(50, 20)), New Rectangle(New Point(0, 0), New Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        If j >= 39 And j <= 42 Then
                            GR0.DrawImage(PicSt3_Sfs2_0_Op2_0_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 22), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 8)), New Size(44, 16)), New Rectangle(New Point(0, 0), New Size(44, 16)), GraphicsUnit.Pixel)
                        End If
                        If j >= 43 And j <= 45 Then
                            GR0.DrawImage(PicSt3_Sfs2_6_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_U_V1_Val0_0_0_x(j, k) - 25), CInt(ch_Teki1_1_U_V1_Val0_0_0_y(j, k) - 9)), New Size(50, 18)), New Rectangle(New Point(0, 0), New Size(50, 18)), GraphicsUnit.Pixel)
                        End If
                        GR0.Dispose()
                        MD0.Dispose()

                    End If
                Next
            Next
        End If

    End Sub

    '●キャラクタ(テキスタイプ1_1_U_v1)(ザコ)(弾_Val1_0_0)
    Private Sub InitTeki1_1_U_V1_Val1_0_0()

        ' Resets every slot of every enemy, including slots beyond the 20 that Set uses.
        For j = 0 To ch_Teki1_1_MAX Step 1
            For k = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX Step 1
                ' The parked position is far off-screen. This is the same point Move uses when it
                ' culls a bullet.
                ch_Teki1_1_U_V1_Val1_0_0_x(j, k) = 3830
                ch_Teki1_1_U_V1_Val1_0_0_y(j, k) = 355
                ch_Teki1_1_U_V1_Val1_0_0_dx(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_dy(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_acnt(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_stf(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_bonbon(j, k) = 0
                ch_Teki1_1_U_V1_Val1_0_0_bonbon_cnt(j, k) = 0
                ' With every slot inactive, each later Put call finds its slot free.
                ch_Teki1_1_U_V1_Val1_0_0_active(j, k) = 0
            Next
            ' Zeroing the per-enemy counter restarts that enemy's firing cycle in Set.
            ch_Teki1_1_U_V1_Val1_0_0_cnt(j) = 0
        Next

    End Sub
    ''' <summary>
    ''' Places bullet slot Kazu1 of enemy Kazu0 at an offset from that enemy's ch_Teki1_1_Px and
    ''' ch_Teki1_1_Py, then arms it.
    ''' </summary>
    Private Sub PutTeki1_1_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot still in flight is left alone, so its scheduled shot is skipped rather than
        ' restarted.
        If ch_Teki1_1_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' When m_Back_No is outside 1 to 7, or Kazu0 is in no group below, x and y keep their
            ' old values. After Init that is (3830, 355), which Move culls on its first pass.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' The sums reduce to x = Px + 46 and y = Py - 25 - 4 * ch_Teki1_1_Rt1_4 + 4 *
                ' ch_Teki1_1_Rt1_5.
                If Kazu0 = 20 Or Kazu0 = 21 Then
                    ch_Teki1_1_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 41 + 20
                    ch_Teki1_1_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) + 14
                End If
                ' The offsets sum to Px - 202 - 18 * ch_Teki1_1_Rt1_4 and Py + 2.
                If Kazu0 = 28 Then
                    ch_Teki1_1_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 115 - 196 + 28 + 90 - 31 - 44 - 189 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(Kazu0) + 62
                    ch_Teki1_1_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 23 + 21
                End If
                ' The sums reduce to x = Px - 113 and y = Py - 177, each plus 0.5 *
                ' ch_Teki1_1_Rtk1_2, so that value shifts the spawn point diagonally.
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ch_Teki1_1_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) + 34
                    ch_Teki1_1_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 11 + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) + 8
                End If
                ' The sums reduce to x = Px - 213 and y = Py - 66.
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 129 - 39
                    ch_Teki1_1_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 + 59 - 29 + 19
                End If
            End If
            '弾
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ' Slots outside 0 to 19 keep their previous dx, dy and dr. With speed 10 and
                ' heading pi, the first steps move the bullet 10 pixels toward lower x per tick.
                ch_Teki1_1_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 10
                ch_Teki1_1_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 10
            End If
            If Kazu1 >= 0 And Kazu1 <= 19 Then
                ch_Teki1_1_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 180.0 * Math.PI / 180.0
            End If
            ' drt starts at 0, so Move's first increment gives 1, which falls in the 1 to 3 phase
            ' that holds the heading at 180 degrees.
            ch_Teki1_1_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' The slot is marked active only after all of its fields are set.
            ch_Teki1_1_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Places slot i when the count equals 4 * i, for example slot 5 at count 20.
    ''' </summary>
    Private Sub SetPtn1Teki1_1_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_U_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i _
        Then
            PutTeki1_1_U_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Places slot i when the count equals 5 * i, for example slot 3 at count 15 and slot 19 at
    ''' count 95.
    ''' </summary>
    Private Sub SetPtn5Teki1_1_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_U_V1_Val1_0_0_cnt(Kazu0) = 0 + 5 * i _
        Then
            PutTeki1_1_U_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Same firing cycle as the Val0_0_0 version, applied to the enemies listed below.
    ''' </summary>
    Private Sub SetTeki1_1_U_V1_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' The increment comes before the slot checks, so a count of 1 is the first value the
            ' checks see after Init or a reset.
            ch_Teki1_1_U_V1_Val1_0_0_cnt(Kazu0) += 1
            If (Kazu0 = 20 Or Kazu0 = 21) _
            Or (Kazu0 = 28) _
            Or (Kazu0 >= 34 And Kazu0 <= 38) _
            Or (Kazu0 >= 43 And Kazu0 <= 45) Then
                ' Combined with SetPtn5, slots are placed every 5 ticks, and Put skips any slot
                ' that is still active.
                For i = 0 To 19 Step 1
                    SetPtn5Teki1_1_U_V1_Val1_0_0(Kazu0, i)
                Next
                ' The reset comes after the slot checks, so a count of 95 can still place slot 19.
                If ch_Teki1_1_U_V1_Val1_0_0_cnt(Kazu0) >= 20 + 15 * 5 Then
                    ch_Teki1_1_U_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Same turning, movement, culling and hit logic as MoveTeki1_1_U_V1_Val0_0_0, with different
    ''' per-enemy turn rates.
    ''' </summary>
    Private Sub MoveTeki1_1_U_V1_Val1_0_0()

        For j = 0 To ch_Teki1_1_MAX Step 1
            For k = 0 To ch_Teki1_1_U_V1_Val1_0_0_MAX

                If ch_Teki1_1_U_V1_Val1_0_0_active(j, k) = 1 Then

                    '移動角(dr)振り向き
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If j = 20 Or j = 21 Then
                            ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 13 Then
                                    ' Turns 1.0 degree per tick, so the heading is 190 degrees
                                    ' after tick 13. With Put's dx = dy = 10, the next step is
                                    ' about (-9.85, -1.74).
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(1.0 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(1.0 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                        If j = 28 Then
                            ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 13 Then
                                    ' Enemy 28 turns 0.5 degrees per tick, reaching 185 degrees
                                    ' after tick 13.
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(0.5 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(0.5 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                        If (j >= 34 And j <= 38) _
                        Or (j >= 43 And j <= 45) Then
                            ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 1 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 3 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) = 180.0 * Math.PI / 180.0
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 4 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 13 Then
                                    ' Enemies 34 to 38 and 43 to 45 turn 0.7 degrees per tick.
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(0.7 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 14 And ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) <= 400 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_dr(j, k) += CDbl(0.7 * Math.PI / 180.0)
                                End If
                                If ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) >= 401 Then
                                    ch_Teki1_1_U_V1_Val1_0_0_drt(j, k) = 3
                                End If
                            End If
                        End If
                    End If

                    ' Uses the same per-axis speed times cosine and sine as the Val0_0_0 movement,
                    ' so at dr = pi the y step is effectively 0.
                    ch_Teki1_1_U_V1_Val1_0_0_x(j, k) += ch_Teki1_1_U_V1_Val1_0_0_dx(j, k) * Math.Cos(ch_Teki1_1_U_V1_Val1_0_0_dr(j, k))
                    ch_Teki1_1_U_V1_Val1_0_0_y(j, k) += ch_Teki1_1_U_V1_Val1_0_0_dy(j, k) * Math.Sin(ch_Teki1_1_U_V1_Val1_0_0_dr(j, k))

                    '画面外に出たとき、消えるようにする
                    If ch_Teki1_1_U_V1_Val1_0_0_x(j, k) <= -130 _
                    Or ch_Teki1_1_U_V1_Val1_0_0_x(j, k) >= 1410 _
                    Or ch_Teki1_1_U_V1_Val1_0_0_y(j, k) <= -60 _
                    Or ch_Teki1_1_U_V1_Val1_0_0_y(j, k) >= 780 Then

                        ' Parks the culled bullet at Init's coordinates, stops it and frees the
                        ' slot for Put.
                        ch_Teki1_1_U_V1_Val1_0_0_x(j, k) = 3830
                        ch_Teki1_1_U_V1_Val1_0_0_y(j, k) = 355
                        ch_Teki1_1_U_V1_Val1_0_0_dx(j, k) = 0
                        ch_Teki1_1_U_V1_Val1_0_0_dy(j, k) = 0
                        ch_Teki1_1_U_V1_Val1_0_0_active(j, k) = 0

                    End If
                    ' Same centre-point test against the 30 by 40 box relative to ch_Jiki1_1_Px
                    ' and ch_Jiki1_1_Py as the Val0_0_0 family.
                    If ch_Teki1_1_U_V1_Val1_0_0_x(j, k) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_U_V1_Val1_0_0_x(j, k) >= ch_Jiki1_1_Px + 20 _
                            And ch_Teki1_1_U_V1_Val1_0_0_x(j, k) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_U_V1_Val1_0_0_y(j, k) >= ch_Jiki1_1_Py + 30 _
                                And ch_Teki1_1_U_V1_Val1_0_0_y(j, k) <= ch_Jiki1_1_Py + 70 Then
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
