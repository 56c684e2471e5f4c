' Moves and draws one group of enemy shots, stored in two-dimensional arrays indexed by enemy row
' and shot slot. On stages 1 to 7 the move routine gives each active shot in the last row a
' steering value chosen by its slot, steps every active shot along angle dr, parks shots that
' leave the field and sets the player's hit flag on overlap. The draw routine reads the same
' position, angle and active arrays.
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "画面"

#Region "自機１－１"
#End Region

#Region "敵１－１"

#End Region

#End Region

#Region "敵１－１"

#Region "敵１－１移動"

    ''' <summary>
    ''' 敵１－１移動
    ''' </summary>
    Private Sub MoveTeki1_1_V9_Val1_0_0()

        ' Every row moves here, but only the last row (a1 = ch_Teki1_1_MAX) gets pattern steering;
        ' other rows keep their current speed and angle.
        For a1 As Integer = 0 To ch_Teki1_1_MAX
            For a2 As Integer = 0 To ch_Teki1_1_V9_Val1_0_0_MAX

                If ch_Teki1_1_V9_Val1_0_0_active(a1, a2) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then

                        '単体敵であれば
                        If a1 = ch_Teki1_1_MAX Then

                            '描画タイミング変更
                            ch_Teki1_1_V9_Val1_0_0_drt(a1, a2) += 1

                            ' Slots come in blocks of twenty, and each block gets a value fanning
                            ' out from 180 in steps of 8, alternating above and below: 180, 188,
                            ' 172, 196, 164, 204, 156, 212, 148. Slot 45, for example, gets 172.
                            If a2 >= 0 And a2 <= 19 Then '０
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 180)
                            End If
                            If a2 >= 20 And a2 <= 39 Then '１
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 188)
                            End If
                            If a2 >= 40 And a2 <= 59 Then '２
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 172)
                            End If
                            If a2 >= 60 And a2 <= 79 Then '３
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 196)
                            End If
                            If a2 >= 80 And a2 <= 99 Then '４
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 164)
                            End If
                            If a2 >= 100 And a2 <= 119 Then '５
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 204)
                            End If
                            ' This block's upper bound is ch_Teki1_1_V7_Val0_0_0_MAX, not a
                            ' literal, so the slots that get 156 depend on that constant.
                            If a2 >= 120 And a2 <= ch_Teki1_1_V7_Val0_0_0_MAX Then '６
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 156)
                            End If
                            If a2 >= 140 And a2 <= 159 Then '７
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 212)
                            End If
                            If a2 >= 160 And a2 <= 179 Then '８
                                MovePtnTeki1_1_V9_Val1_0_0_n28_32(a1, a2, 148)
                            End If

                        End If

                    End If

                    '描画位置と判定
                    ch_Teki1_1_V9_Val1_0_0_x(a1, a2) += (ch_Teki1_1_V9_Val1_0_0_dx(a1, a2) * Math.Cos(ch_Teki1_1_V9_Val1_0_0_dr(a1, a2)))
                    ' Math.Cos and Math.Sin take radians, so dr = 0 moves a shot dx pixels right
                    ' per call with no vertical motion.
                    ch_Teki1_1_V9_Val1_0_0_y(a1, a2) += (ch_Teki1_1_V9_Val1_0_0_dy(a1, a2) * Math.Sin(ch_Teki1_1_V9_Val1_0_0_dr(a1, a2)))

                    '敵のサイズ分を考慮した範囲を超えていたら非表示初期化
                    If ch_Teki1_1_V9_Val1_0_0_x(a1, a2) <= -60 Or
                       ch_Teki1_1_V9_Val1_0_0_x(a1, a2) >= 1340 Or
                       ch_Teki1_1_V9_Val1_0_0_y(a1, a2) <= -600 Or
                       ch_Teki1_1_V9_Val1_0_0_y(a1, a2) >= 1320 Then

                        ' A shot outside the bounds is parked at 3830, 355 with zero speed and
                        ' marked inactive, so later calls skip it.
                        ch_Teki1_1_V9_Val1_0_0_x(a1, a2) = 3830
                        ch_Teki1_1_V9_Val1_0_0_y(a1, a2) = 355
                        ch_Teki1_1_V9_Val1_0_0_dx(a1, a2) = 0
                        ch_Teki1_1_V9_Val1_0_0_dy(a1, a2) = 0
                        ch_Teki1_1_V9_Val1_0_0_active(a1, a2) = 0

                    End If

                    ' Collision is tested only for shots with positive x; a shot parked in this
                    ' call at x 3830 still reaches this test.
                    If ch_Teki1_1_V9_Val1_0_0_x(a1, a2) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' With Px 100 and Py 200, a shot at x 130 to 170 and y 220 to 240 sets
                            ' the flag.
                            If ch_Teki1_1_V9_Val1_0_0_x(a1, a2) >= ch_Jiki1_1_Px + 30 And
                                       ch_Teki1_1_V9_Val1_0_0_x(a1, a2) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V9_Val1_0_0_y(a1, a2) >= ch_Jiki1_1_Py + 20 And
                                           ch_Teki1_1_V9_Val1_0_0_y(a1, a2) <= ch_Jiki1_1_Py + 40 Then

                                    ch_Jiki1_1_BonBon = 1

                                End If
                            End If
                        End If
                    End If

                End If

            Next
        Next

    End Sub

#End Region

#Region "敵１－１描画"

    ''' <summary>
    ''' 敵１－１描画
    ''' </summary>
    Private Sub DrawTeki1_1_V9_Val1_0_0(CanvasWork As Bitmap)

        ' Only the last row is drawn, on the same stage range, which matches the rows that the
        ' move routine steers.
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For a1 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For a2 As Integer = 0 To ch_Teki1_1_V9_Val1_0_0_MAX

                    If ch_Teki1_1_V9_Val1_0_0_active(a1, a2) = 1 Then

                        Dim m As New Matrix

                        ' The sprite is turned around the shot centre by 180 degrees plus dr in
                        ' degrees; dr = π/2 gives 270, and CInt rounds the angle to a whole
                        ' degree.
                        m.RotateAt(CInt(180 + ch_Teki1_1_V9_Val1_0_0_dr(a1, a2) * 180 / Math.PI),
                                   New Point(ch_Teki1_1_V9_Val1_0_0_x(a1, a2),
                                             ch_Teki1_1_V9_Val1_0_0_y(a1, a2)))

                        ' A fresh Graphics and Matrix are made per shot and disposed after
                        ' drawing, so the rotation never carries over to other drawing.
                        Dim GraTeki1_1 As Graphics = Graphics.FromImage(CanvasWork)

                        GraTeki1_1.Transform = m

                        ' The top-left 64 by 16 area of the image is drawn centred on x, y, hence
                        ' the offsets of 32 and 8.
                        GraTeki1_1.DrawImage(PicSt3_Fbs0_8_Val01.Image,
                                        New Rectangle(New Point(
                                                      CInt(ch_Teki1_1_V9_Val1_0_0_x(a1, a2) - 32),
                                                      CInt(ch_Teki1_1_V9_Val1_0_0_y(a1, a2) - 8)),
                                                      New Size(64, 16)),
                                              New Rectangle(New Point(0, 0),
                                                      New Size(64, 16)),
                                                      GraphicsUnit.Pixel)

                        GraTeki1_1.Dispose()
                        m.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

#End Region

#End Region

End Class
