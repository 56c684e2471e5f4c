' Draws the active, non-exploding slots of the ch_Teki1_1 arrays onto a work bitmap and advances
' the explosion counter of slots that are blowing up, but only while m_Back_No is between 1 and 7.
' Each slot's index decides which sprite set and layout it uses. The positions, rotation counters,
' animation counters and explosion flag are all read from arrays indexed by the slot. Helpers such
' as Teki1_1_Kaihei2_8, Teki1_1_Kaihei2_6 and RoboFoot1_1_KakuDo2 are called before the drawing of
' the slots that use them. Parts are drawn back to front, so each later DrawImage covers the
' earlier ones. When an explosion finishes, the slot is moved to a fixed point, deactivated and
' scored for the current player.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CanvasWork is drawn on directly, and each Graphics and Matrix made here is disposed right
    ''' after its draw calls. A slot is drawn only when ch_Teki1_1_Active is 1 and ch_Teki1_1_BonBon
    ''' is 0. A slot with BonBon above 0 is not drawn here; its explosion counter is advanced
    ''' instead.
    ''' </summary>
    Private Sub DisplayTeki1_1(ByVal CanvasWork As Bitmap)
        Dim b As Integer
        ' Outside backgrounds 1 to 7 nothing is drawn and no explosion counter moves, so exploding
        ' slots stay paused until the method runs inside that range again.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' The bound is inclusive, so the arrays need ch_Teki1_1_MAX + 1 entries. A slot whose
            ' index is above 45 and not equal to ch_Teki1_1_MAX matches none of the branches below
            ' and draws nothing.
            For b = 0 To ch_Teki1_1_MAX
                If ch_Teki1_1_Active(b) = 1 Then
                    ' The index tests below run one after another, not with ElseIf. The fixed
                    ' ranges do not overlap, but the last test compares with ch_Teki1_1_MAX, so an
                    ' index that is both inside a range and equal to the maximum would be drawn by
                    ' both branches.
                    If ch_Teki1_1_BonBon(b) = 0 Then
                        Dim matrix As System.Drawing.Drawing2D.Matrix
                        Dim g As Graphics
                        ' Slots 0 to 2, 3 to 5 and 6 to 8 draw the same two images and differ only
                        ' in the base angle added to ch_Teki1_1_Mr1_1: 0, +90 or -90 degrees. The
                        ' pivot (Px + 15, Py + 15) is the centre of the 60 by 60 sprite drawn at
                        ' (Px - 15, Py - 15). For Px = 100 the sprite covers x 85 to 145, and its
                        ' centre is 115.
                        If b >= 0 And b <= 2 Then
                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(ch_Teki1_1_Mr1_1(b)), New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            ' The transform belongs to this Graphics object, so both DrawImage
                            ' calls that follow rotate together; a part meant to stay upright
                            ' needs its own Graphics.
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            ' The trailing image starts 46 pixels into the 60-pixel sprite, and
                            ' its width is 12 times ch_Teki1_1_BkfCnt1_1. A count of 3 gives 36
                            ' pixels and a count of 0 gives zero width. It is drawn first so the
                            ' sprite covers the 14 pixels where they overlap.
                            g.DrawImage(PicZak3y_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 46, ch_Teki1_1_Py(b) - 15 + 10, 12 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()
                            matrix.Dispose()
                        End If
                        If b >= 3 And b <= 5 Then
                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(90 + ch_Teki1_1_Mr1_1(b)), New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicZak3y_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 46, ch_Teki1_1_Py(b) - 15 + 10, 12 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        If b >= 6 And b <= 8 Then
                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(-90 + ch_Teki1_1_Mr1_1(b)), New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicZak3y_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 46, ch_Teki1_1_Py(b) - 15 + 10, 12 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        ' Slots 9 to 18 use the same pair of images with a zero-degree rotation,
                        ' so the matrix has no visible effect and the sprite stays upright.
                        If b >= 9 And b <= 18 Then
                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(0.0F, New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicZak3y_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 46, ch_Teki1_1_Py(b) - 15 + 10, 12 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        If b = 19 Then
                            ' Slot 19 is a composite of many parts around ch_Teki1_1_Px/Py. The
                            ' helper runs before any part is drawn, and the angles and offsets
                            ' below are built from the Rt1_2, Rt1_3 and Rt1_4 counters.
                            Teki1_1_Kaihei2_8(b)

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            ' The constant x terms add up to -446, so the image is drawn at x Px -
                            ' 446 - 13 * Rt1_2 and y Py + 41. The pivot sits 355 pixels into its
                            ' 380-pixel width, at y Py + 66, the middle of its 50-pixel height.
                            ' With Rt1_2 = 2 and Rt1_3 = 1 the angle is -150 + 22 + 4 = -124
                            ' degrees.
                            matrix.RotateAt(CSng(-150 + 11 * ch_Teki1_1_Rt1_2(b) + 4 * ch_Teki1_1_Rt1_3(b)), New Point(ch_Teki1_1_Px(b) - 51 - 101 + 29 - 120 - 75 - 258 + 130 - 13 * ch_Teki1_1_Rt1_2(b) + 355, ch_Teki1_1_Py(b) - 54 - 21 + 45 + 37 + 24 + 10 + 25))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_7.Image, ch_Teki1_1_Px(b) - 51 - 101 + 29 - 120 - 75 - 258 + 130 - 13 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 54 - 21 + 45 + 37 + 24 + 10, 380, 50)
                            g.Dispose()
                            matrix.Dispose()

                            ' The next three parts use fresh Graphics objects with no transform,
                            ' so they stay upright. PicSt3_Sfs0_5 and PicSt3_Sfs0_6 slide left by
                            ' 8 and 10 pixels per step of Rt1_2.
                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 51 - 101 + 29, ch_Teki1_1_Py(b) - 54 - 21 + 45, 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs0_5.Image, ch_Teki1_1_Px(b) - 51 - 101 + 29 - 120 + 80 - 8 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 54 - 21 + 45 + 37, 160, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs0_6.Image, ch_Teki1_1_Px(b) - 51 - 101 + 29 - 120 - 75 + 100 - 10 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 54 - 21 + 45 + 37 + 24, 160, 80)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            ' Drawn after the pieces above, so it covers them where they overlap.
                            g.DrawImage(PicSt3_Sfs0_0.Image, ch_Teki1_1_Px(b) - 51, ch_Teki1_1_Py(b) - 54, 132, 138)
                            g.Dispose()



                            matrix = New System.Drawing.Drawing2D.Matrix()
                            ' The pivot (Px - 42, Py - 85) is the left edge of PicSt3_Sfs0_4,
                            ' halfway down its 130-pixel height starting at Py - 150. The angle is
                            ' 100 at zero and falls by 10 degrees per step of Rt1_3. PicSt3_Sfs0_3
                            ' and the trailing image share this transform, so all three swing as
                            ' one piece.
                            matrix.RotateAt(CSng(100 - 10 * ch_Teki1_1_Rt1_3(b)), New Point(ch_Teki1_1_Px(b) - 51 - 101 + 110, ch_Teki1_1_Py(b) - 54 - 21 - 75 + 65))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_3.Image, ch_Teki1_1_Px(b) - 51 - 101, ch_Teki1_1_Py(b) - 54 - 21, 160, 60)

                            ' The trailing image starts 121 pixels into the 160-pixel
                            ' PicSt3_Sfs0_4 and grows 17 pixels per BkfCnt1_1 step. It is drawn
                            ' before PicSt3_Sfs0_4 so that image ends up on top.
                            g.DrawImage(PicSt3_Sfs0_4_Bkf00.Image, ch_Teki1_1_Px(b) - 51 - 101 + 110 + 121, ch_Teki1_1_Py(b) - 54 - 21 - 75 + 23, 17 * ch_Teki1_1_BkfCnt1_1(b), 92)

                            g.DrawImage(PicSt3_Sfs0_4.Image, ch_Teki1_1_Px(b) - 51 - 101 + 110, ch_Teki1_1_Py(b) - 54 - 21 - 75, 160, 130)
                            g.Dispose()
                            matrix.Dispose()

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            ' The pivot (Px + 13, Py + 59) is the left edge of PicSt3_Sfs0_2, at
                            ' the middle of its 160-pixel height starting at Py - 21. The angle is
                            ' 110 minus 11 degrees per step of Rt1_4.
                            matrix.RotateAt(CSng(110 - 11 * ch_Teki1_1_Rt1_4(b)), New Point(ch_Teki1_1_Px(b) - 51 + 64, ch_Teki1_1_Py(b) - 54 + 62 - 29 + 80))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_1.Image, ch_Teki1_1_Px(b) - 51, ch_Teki1_1_Py(b) - 54 + 62, 260, 80)

                            ' The trailing image starts 194 pixels into the 260-pixel
                            ' PicSt3_Sfs0_2 and widens by 28 pixels per BkfCnt1_1 step.
                            g.DrawImage(PicSt3_Sfs0_2_Bkf00.Image, ch_Teki1_1_Px(b) - 51 + 64 + 194, ch_Teki1_1_Py(b) - 54 + 62 - 29 + 31, 28 * ch_Teki1_1_BkfCnt1_1(b), 114)

                            g.DrawImage(PicSt3_Sfs0_2.Image, ch_Teki1_1_Px(b) - 51 + 64, ch_Teki1_1_Py(b) - 54 + 62 - 29, 260, 160)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        ' Slots 20 and 21 rotate only PicSt3_Sfs0_0_Op0_1; the other three parts
                        ' are drawn upright, each with its own Graphics object.
                        If b = 20 Or b = 21 Then
                            Teki1_1_Kaihei2_8(b)

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            ' The pivot (Px + 16, Py + 42) lies 178 pixels into the 200 by 44
                            ' image drawn at (Px - 162, Py + 20), halfway down it. With Rt1_2 = 3
                            ' and Rt1_3 = 2 the angle is -140 + 30 + 8 = -102 degrees.
                            matrix.RotateAt(CSng(-140 + 10 * ch_Teki1_1_Rt1_2(b) + 4 * ch_Teki1_1_Rt1_3(b)), New Point(ch_Teki1_1_Px(b) - 15 - 147 + 178, ch_Teki1_1_Py(b) - 15 + 35 + 22))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_0_Op0_1.Image, ch_Teki1_1_Px(b) - 15 - 147, ch_Teki1_1_Py(b) - 15 + 35, 200, 44)
                            g.Dispose()
                            matrix.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' The vertical offset is 4 times the difference Rt1_6 - Rt1_7, so
                            ' Rt1_6 = 3 and Rt1_7 = 1 draw the sprite 8 pixels lower.
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15 + 4 * ch_Teki1_1_Rt1_6(b) - 4 * ch_Teki1_1_Rt1_7(b), 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' This trailing image and PicSt3_Sfs0_0_Op0_0 use the same Rt1_4/Rt1_5
                            ' term, so they move up and down together. The trailing image stays 59
                            ' pixels right of and 29 pixels below the top left corner of the 80 by
                            ' 120 part.
                            g.DrawImage(PicSt3_Sfs0_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 41 + 59, ch_Teki1_1_Py(b) - 15 - 24 + 29 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 12 * ch_Teki1_1_BkfCnt1_1(b), 84)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs0_0_Op0_0.Image, ch_Teki1_1_Px(b) - 15 + 41, ch_Teki1_1_Py(b) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 80, 120)
                            g.Dispose()
                        End If

                        ' Slots 22 to 24 draw the same four parts as slots 20 and 21, but all
                        ' under one Graphics. Its transform is +90 degrees plus Mr1_1 about the
                        ' sprite centre (Px + 15, Py + 15), so the whole group turns as a unit.
                        ' Slots 25 to 27 do the same with -90.
                        If b >= 22 And b <= 24 Then
                            Teki1_1_Kaihei2_8(b)

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(90 + ch_Teki1_1_Mr1_1(b)), New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_0_Op0_1.Image, ch_Teki1_1_Px(b) - 15 - 147, ch_Teki1_1_Py(b) - 15 + 35, 200, 44)

                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15 + 4 * ch_Teki1_1_Rt1_6(b) - 4 * ch_Teki1_1_Rt1_7(b), 60, 60)

                            g.DrawImage(PicSt3_Sfs0_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 41 + 59, ch_Teki1_1_Py(b) - 15 - 24 + 29 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 12 * ch_Teki1_1_BkfCnt1_1(b), 84)

                            g.DrawImage(PicSt3_Sfs0_0_Op0_0.Image, ch_Teki1_1_Px(b) - 15 + 41, ch_Teki1_1_Py(b) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 80, 120)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        If b >= 25 And b <= 27 Then
                            Teki1_1_Kaihei2_8(b)

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(-90 + ch_Teki1_1_Mr1_1(b)), New Point(ch_Teki1_1_Px(b) + 15, ch_Teki1_1_Py(b) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_Sfs0_0_Op0_1.Image, ch_Teki1_1_Px(b) - 15 - 147, ch_Teki1_1_Py(b) - 15 + 35, 200, 44)

                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15 + 4 * ch_Teki1_1_Rt1_6(b) - 4 * ch_Teki1_1_Rt1_7(b), 60, 60)

                            g.DrawImage(PicSt3_Sfs0_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 41 + 59, ch_Teki1_1_Py(b) - 15 - 24 + 29 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 12 * ch_Teki1_1_BkfCnt1_1(b), 84)

                            g.DrawImage(PicSt3_Sfs0_0_Op0_0.Image, ch_Teki1_1_Px(b) - 15 + 41, ch_Teki1_1_Py(b) - 15 - 24 - 4 * ch_Teki1_1_Rt1_4(b) + 4 * ch_Teki1_1_Rt1_5(b), 80, 120)
                            g.Dispose()
                            matrix.Dispose()
                        End If

                        ' Slot 28 calls Teki1_1_Kaihei2_6 instead of Teki1_1_Kaihei2_8 and uses no
                        ' rotation. Each part is placed by fixed offsets plus its own multiples of
                        ' the Rt1_2, Rt1_3 or Rt1_4 counter.
                        If b = 28 Then
                            Teki1_1_Kaihei2_6(b)


                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_6.Image, ch_Teki1_1_Px(b) - 115 + 28 + 17 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 - 110 + 23, 440, 184)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 - 31 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 + 14 + 23, 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_3.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 + 23, 120, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_2.Image, ch_Teki1_1_Px(b) - 115 + 28 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 + 23, 80, 130)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_4.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 - 133 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 - 56 + 23, 200, 90)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_3.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 - 31 - 44 + 13, ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 + 14 + 51 + 23, 120, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' PicSt3_Sfs1_5 and the PicSt3_Sfs1_0 drawn next share the -18 * Rt1_4
                            ' term, so they slide left together by 18 pixels per step.
                            g.DrawImage(PicSt3_Sfs1_5.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 - 31 - 44 - 189 - 298 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(b), ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 72 + 23, 460, 54)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_0.Image, ch_Teki1_1_Px(b) - 115 - 196 + 28 + 90 - 31 - 44 - 189 + 13 + 180 - 18 * ch_Teki1_1_Rt1_4(b), ch_Teki1_1_Py(b) - 65 - 26 - 61 + 41 + 14 + 51 + 4 + 23, 260, 160)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            ' PicSt3_Sfs1_0 is drawn a second time at its own position, moving 5
                            ' pixels right per Rt1_2 step and 12 pixels down per Rt1_3 step.
                            g.DrawImage(PicSt3_Sfs1_0.Image, ch_Teki1_1_Px(b) - 115 - 50 + 5 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 65 - 120 + 12 * ch_Teki1_1_Rt1_3(b), 260, 160)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            ' The trailing image and PicSt3_Sfs1_1 share 5 * Rt1_2 and 25 * Rt1_3,
                            ' so the trailing image stays 115 pixels right of and 48 pixels below
                            ' the top left corner of the 160 by 260 part. Its width grows by 25
                            ' pixels per BkfCnt1_1 step.
                            g.DrawImage(PicSt3_Sfs1_1_Bkf00.Image, ch_Teki1_1_Px(b) - 115 + 196 + 115 - 50 + 5 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 65 - 26 + 48 - 250 + 25 * ch_Teki1_1_Rt1_3(b), 25 * ch_Teki1_1_BkfCnt1_1(b), 192)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' Its vertical step of 25 per Rt1_3 differs from the 12 used for the
                            ' second PicSt3_Sfs1_0, so the gap between the two parts changes as
                            ' Rt1_3 changes.
                            g.DrawImage(PicSt3_Sfs1_1.Image, ch_Teki1_1_Px(b) - 115 + 196 - 50 + 5 * ch_Teki1_1_Rt1_2(b), ch_Teki1_1_Py(b) - 65 - 26 - 250 + 25 * ch_Teki1_1_Rt1_3(b), 160, 260)
                            g.Dispose()
                        End If

                        ' Slots 29 and 30 draw only upright parts. The sprite and its trailing
                        ' image both shift 3 pixels right per Rt1_5 step. PicSt3_Sfs1_1_Op1_1
                        ' moves 2 pixels left per Rt1_3 step and 1 pixel down per Rt1_4 step.
                        ' PicSt3_Sfs1_0_Op1_0 and its trailing image rise together, 4 pixels per
                        ' Rt1_2 step.
                        If b = 29 Or b = 30 Then
                            Teki1_1_Kaihei2_6(b)

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 3 * ch_Teki1_1_Rt1_5(b) + 46, ch_Teki1_1_Py(b) - 15 + 10, 12 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.Dispose()
                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15 + 3 * ch_Teki1_1_Rt1_5(b), ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_1_Op1_1.Image, ch_Teki1_1_Px(b) - 15 - 69 + 20 - 2 * ch_Teki1_1_Rt1_3(b), ch_Teki1_1_Py(b) - 15 - 41 + 1 * ch_Teki1_1_Rt1_4(b), 140, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_0_Op1_0_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 46 + 58, ch_Teki1_1_Py(b) - 15 - 71 + 21 - 4 * ch_Teki1_1_Rt1_2(b), 17 * ch_Teki1_1_BkfCnt1_1(b), 90)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs1_0_Op1_0.Image, ch_Teki1_1_Px(b) - 15 + 46, ch_Teki1_1_Py(b) - 15 - 71 - 4 * ch_Teki1_1_Rt1_2(b), 80, 120)
                            g.Dispose()
                        End If


                        ' Slots 31 to 33 draw PicSt3_J03_Robo01 twice around the same pivot (Px +
                        ' 132, Py + 39), at +Rtk1_2 and -Rtk1_2 degrees. That pivot is the part's
                        ' left edge, 45 pixels below its top. With Rtk1_2 = 10 the two copies sit
                        ' at 10 and -10 degrees. The body PicSt3_J03_Robo00 is drawn between them,
                        ' so the first copy is behind it and the second in front.
                        If b >= 31 And b <= 33 Then
                            RoboFoot1_1_KakuDo2(b)


                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(ch_Teki1_1_Rtk1_2(b)), New Point(ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112 + 45))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            ' The trailing width is 170 - 17 * BkfCnt1_1: 170 at 0, 85 at 5 and
                            ' zero at 10, so it shrinks as the count grows. It starts 310 pixels
                            ' into the 336-pixel PicSt3_J03_Robo01 and is drawn before it.
                            g.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(b) - 230 + 362 + 310, ch_Teki1_1_Py(b) - 118 + 112 + 49, 170 - 17 * ch_Teki1_1_BkfCnt1_1(b), 38)

                            g.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112, 336, 148)
                            g.Dispose()
                            matrix.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_J03_Robo00.Image, ch_Teki1_1_Px(b) - 230, ch_Teki1_1_Py(b) - 118, 490, 266)
                            g.Dispose()

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(0 - ch_Teki1_1_Rtk1_2(b)), New Point(ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112 + 45))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(b) - 230 + 362 + 310, ch_Teki1_1_Py(b) - 118 + 112 + 49, 170 - 17 * ch_Teki1_1_BkfCnt1_1(b), 38)

                            g.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112, 336, 148)
                            g.Dispose()
                            matrix.Dispose()
                        End If


                        ' Slots 34 to 38 call both Teki1_1_Kaihei2_8 and RoboFoot1_1_KakuDo2. They
                        ' then repeat the slot 31 to 33 drawing and add the upright
                        ' PicSt3_S03_Robo0_* parts on top.
                        If b >= 34 And b <= 38 Then
                            Teki1_1_Kaihei2_8(b)
                            RoboFoot1_1_KakuDo2(b)

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(ch_Teki1_1_Rtk1_2(b)), New Point(ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112 + 45))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(b) - 230 + 362 + 310, ch_Teki1_1_Py(b) - 118 + 112 + 49, 170 - 17 * ch_Teki1_1_BkfCnt1_1(b), 38)

                            g.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112, 336, 148)
                            g.Dispose()
                            matrix.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_J03_Robo00.Image, ch_Teki1_1_Px(b) - 230, ch_Teki1_1_Py(b) - 118, 490, 266)
                            g.Dispose()

                            matrix = New System.Drawing.Drawing2D.Matrix()
                            matrix.RotateAt(CSng(0 - ch_Teki1_1_Rtk1_2(b)), New Point(ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112 + 45))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = matrix
                            g.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(b) - 230 + 362 + 310, ch_Teki1_1_Py(b) - 118 + 112 + 49, 170 - 17 * ch_Teki1_1_BkfCnt1_1(b), 38)

                            g.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(b) - 230 + 362, ch_Teki1_1_Py(b) - 118 + 112, 336, 148)
                            g.Dispose()
                            matrix.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 230 + 216, ch_Teki1_1_Py(b) - 118 + 8, 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_S03_Robo0_4.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 - 97 - 21, ch_Teki1_1_Py(b) - 118 + 8 - 33 - 53 + 22, 122, 122)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' PicSt3_S03_Robo0_6, PicSt3_S03_Robo0_5 and PicSt3_S03_Robo0_3 move
                            ' diagonally by 2, 1 and 0.5 pixels per unit of Rtk1_2, so they spread
                            ' apart as it grows. With Rtk1_2 = 10 they move 20, 10 and 5 pixels.
                            g.DrawImage(PicSt3_S03_Robo0_6.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 - 97 - 21 - 129 - 274 + 2 * ch_Teki1_1_Rtk1_2(b), ch_Teki1_1_Py(b) - 118 + 8 - 33 - 53 + 22 + 45 + 21 - 2 * ch_Teki1_1_Rtk1_2(b), 360, 52)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_S03_Robo0_5.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 - 97 - 21 - 129 + ch_Teki1_1_Rtk1_2(b), ch_Teki1_1_Py(b) - 118 + 8 - 33 - 53 + 22 + 45 - ch_Teki1_1_Rtk1_2(b), 220, 100)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' The 0.5 factor makes the expression a Double, so CInt converts it
                            ' back to Integer. CInt rounds a value ending in .5 to the even
                            ' neighbour, so 102.5 becomes 102 and 103.5 becomes 104.
                            g.DrawImage(PicSt3_S03_Robo0_3.Image, CInt(ch_Teki1_1_Px(b) - 230 + 216 - 36 - 97 + 0.5 * ch_Teki1_1_Rtk1_2(b)), CInt(ch_Teki1_1_Py(b) - 118 + 8 - 33 - 53 + 11 + 0.5 * ch_Teki1_1_Rtk1_2(b)), 160, 70)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_S03_Robo0_0.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36, ch_Teki1_1_Py(b) - 118 + 8 - 33, 130, 70)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_S03_Robo0_1.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 + 42, ch_Teki1_1_Py(b) - 118 + 8 - 33 - 29, 160, 70)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' PicSt3_S03_Robo0_7, PicSt3_S03_Robo0_2 and its trailing image use
                            ' the same Rt1_6/Rt1_7 x term and the same Rt1_2 to Rt1_5 y term, 3
                            ' pixels per step, so the three move as one group.
                            g.DrawImage(PicSt3_S03_Robo0_7.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 + 42 + 81 + 49 - 3 * ch_Teki1_1_Rt1_6(b) + 3 * ch_Teki1_1_Rt1_7(b), ch_Teki1_1_Py(b) - 118 + 8 - 33 - 29 - 80 - 10 - 55 - 3 * ch_Teki1_1_Rt1_2(b) + 3 * ch_Teki1_1_Rt1_3(b) + 3 * ch_Teki1_1_Rt1_4(b) - 3 * ch_Teki1_1_Rt1_5(b), 346, 148)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            ' The width 110 - 11 * BkfCnt1_1 reaches zero at a count of 10. The
                            ' image starts 64 pixels right of and 104 pixels below the top left
                            ' corner of the 90 by 180 PicSt3_S03_Robo0_2 drawn next.
                            g.DrawImage(PicSt3_S03_Robo0_2_Bkf00.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 + 42 + 81 + 64 - 3 * ch_Teki1_1_Rt1_6(b) + 3 * ch_Teki1_1_Rt1_7(b), ch_Teki1_1_Py(b) - 118 + 8 - 33 - 29 - 80 - 10 + 104 - 3 * ch_Teki1_1_Rt1_2(b) + 3 * ch_Teki1_1_Rt1_3(b) + 3 * ch_Teki1_1_Rt1_4(b) - 3 * ch_Teki1_1_Rt1_5(b), 110 - 11 * ch_Teki1_1_BkfCnt1_1(b), 52)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_S03_Robo0_2.Image, ch_Teki1_1_Px(b) - 230 + 216 - 36 + 42 + 81 - 3 * ch_Teki1_1_Rt1_6(b) + 3 * ch_Teki1_1_Rt1_7(b), ch_Teki1_1_Py(b) - 118 + 8 - 33 - 29 - 80 - 10 - 3 * ch_Teki1_1_Rt1_2(b) + 3 * ch_Teki1_1_Rt1_3(b) + 3 * ch_Teki1_1_Rt1_4(b) - 3 * ch_Teki1_1_Rt1_5(b), 90, 180)
                            g.Dispose()
                        End If

                        ' In slots 39 to 42, PicSt3_Sfs2_0_Op2_0 moves across by 5 pixels per step
                        ' of Rt1_6 - Rt1_7. It moves down by 4 pixels per step of the signed Rt1_2
                        ' to Rt1_5 sum. The trailing width is 100 - 10 * BkfCnt1_1, zero at 10,
                        ' and the sprite is drawn last, on top of both.
                        If b >= 39 And b <= 42 Then
                            Teki1_1_Kaihei2_8(b)

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_0_Op2_0.Image, ch_Teki1_1_Px(b) - 15 - 99 + 5 * ch_Teki1_1_Rt1_6(b) - 5 * ch_Teki1_1_Rt1_7(b), ch_Teki1_1_Py(b) - 15 + 37 - 4 * ch_Teki1_1_Rt1_2(b) + 4 * ch_Teki1_1_Rt1_3(b) + 4 * ch_Teki1_1_Rt1_4(b) - 4 * ch_Teki1_1_Rt1_5(b), 130, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_0_Op2_0_Bkf00.Image, ch_Teki1_1_Px(b) - 15 + 42, ch_Teki1_1_Py(b) - 15 + 11, 100 - 10 * ch_Teki1_1_BkfCnt1_1(b), 46)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 15, ch_Teki1_1_Py(b) - 15, 60, 60)
                            g.Dispose()
                        End If

                        ' Slots 43 to 45 build a chain of upright parts whose offsets add up step
                        ' by step. Only PicSt3_Sfs2_7 (8 pixels up per Rt1_5 step) and the
                        ' PicSt3_Sfs2_1 pair move.
                        If b >= 43 And b <= 45 Then
                            Teki1_1_Kaihei2_8(b)

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_7.Image, ch_Teki1_1_Px(b) - 45 - 129 - 39 - 31 - 85 - 88 - 207, ch_Teki1_1_Py(b) - 115 + 59 - 29 + 45 + 35 - 46 + 84 - 8 * ch_Teki1_1_Rt1_5(b), 360, 44)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak3y.Image, ch_Teki1_1_Px(b) - 45 - 129 - 39 - 31, ch_Teki1_1_Py(b) - 115 + 59 - 29 + 45, 60, 60)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_5.Image, ch_Teki1_1_Px(b) - 45 - 129 - 39 - 31 - 85, ch_Teki1_1_Py(b) - 115 + 59 - 29 + 45 + 35, 120, 70)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_6.Image, ch_Teki1_1_Px(b) - 45 - 129 - 39 - 31 - 85 - 88, ch_Teki1_1_Py(b) - 115 + 59 - 29 + 45 + 35 - 46, 160, 90)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_4.Image, ch_Teki1_1_Px(b) - 45 - 129 - 39, ch_Teki1_1_Py(b) - 115 + 59 - 29, 120, 70)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_3.Image, ch_Teki1_1_Px(b) - 45 - 129, ch_Teki1_1_Py(b) - 115 + 59, 170, 120)
                            g.Dispose()


                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_2.Image, ch_Teki1_1_Px(b) - 45 - 91, ch_Teki1_1_Py(b) - 115 - 26, 300, 44)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_0.Image, ch_Teki1_1_Px(b) - 45, ch_Teki1_1_Py(b) - 115, 120, 260)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            ' The trailing image and PicSt3_Sfs2_1 share -15 * (Rt1_4 + Rt1_6)
                            ' across and 13 * Rt1_3 down. This keeps the trailing image 231 pixels
                            ' right of and 29 pixels below the part's top left corner.
                            g.DrawImage(PicSt3_Sfs2_1_Bkf00.Image, ch_Teki1_1_Px(b) - 45 + 40 + 231 - 15 * ch_Teki1_1_Rt1_4(b) - 15 * ch_Teki1_1_Rt1_6(b), ch_Teki1_1_Py(b) - 115 + 22 + 29 + 13 * ch_Teki1_1_Rt1_3(b), 21 * ch_Teki1_1_BkfCnt1_1(b), 104)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicSt3_Sfs2_1.Image, ch_Teki1_1_Px(b) - 45 + 40 - 15 * ch_Teki1_1_Rt1_4(b) - 15 * ch_Teki1_1_Rt1_6(b), ch_Teki1_1_Py(b) - 115 + 22 + 13 * ch_Teki1_1_Rt1_3(b), 300, 150)
                            g.Dispose()
                        End If


                        ' The last slot is matched by equality with ch_Teki1_1_MAX, not by a fixed
                        ' range. It runs four helper routines and passes the drawing to
                        ' DisplayTeki1_1_Fbs56_No3 with the same canvas and slot index.
                        If b = ch_Teki1_1_MAX Then
                            Teki1_1_Kaihei2_8(b)
                            Teki1_1_Kaihei9_10(b)
                            RoboFoot1_1_KakuDo2(b)
                            DisplayTeki1_1_Fbs56_No3(CanvasWork, b)
                        End If
                    End If

                    ' While BonBon is above 0 this method does not draw the slot. Dx and Dy are
                    ' zeroed every call so the slot holds still, and the counter rises by one per
                    ' call.
                    If ch_Teki1_1_BonBon(b) > 0 Then
                        ch_Teki1_1_Dx(b) = 0
                        ch_Teki1_1_Dy(b) = 0
                        ch_Teki1_1_BonBon_Cnt(b) += 1
                        ' After the increment, a count of 22 or more ends the explosion. Clearing
                        ' BonBon and Active here makes later passes skip the slot, so the score
                        ' and m_Gekituisuu change once per finished explosion.
                        If ch_Teki1_1_BonBon_Cnt(b) >= 22 Then
                            ' The finished slot is moved to the fixed point (3550, 345).
                            ch_Teki1_1_Px(b) = 3550
                            ch_Teki1_1_Py(b) = 345
                            ' The count is reset to 23, not 0. The next explosion of this slot
                            ' starts from that value, so it lasts 22 minus that value frames.
                            ch_Teki1_1_BonBon_Cnt(b) = 23
                            ch_Teki1_1_BonBon(b) = 0
                            ch_Teki1_1_Active(b) = 0
                            ' The award is (32 + 2 * (2 + b)) * m_Jiki_No * m_Back_No and goes to
                            ' the score that matches m_Jiki_No. For b = 5, m_Jiki_No = 2 and
                            ' m_Back_No = 3 it is 46 * 2 * 3 = 276. If m_Jiki_No is outside 1 to
                            ' 3, no score is added, but m_Gekituisuu is still incremented.
                            If m_Jiki_No = 1 Then
                                m_Score_p1 += (32 + 2 * (2 + b)) * m_Jiki_No * m_Back_No
                            End If
                            If m_Jiki_No = 2 Then
                                m_Score_p2 += (32 + 2 * (2 + b)) * m_Jiki_No * m_Back_No
                            End If
                            If m_Jiki_No = 3 Then
                                m_Score_p3 += (32 + 2 * (2 + b)) * m_Jiki_No * m_Back_No
                            End If
                            m_Gekituisuu += 1
                        End If
                    End If
                End If
            Next
        End If
    End Sub

End Class
