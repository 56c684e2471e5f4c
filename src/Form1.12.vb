' Per-call animation steppers and one drawing routine for an object at index ti1_1, all sharing
' per-index arrays on the form. Each stepper advances its counter only while that object's X
' position lies inside a fixed window. Within each cycle it pushes one or more offset values up
' and then back down by the same amount, so they return to their starting value when the counter
' wraps. The drawing routine reads Px, Py, Rtk1_2, Rt1_10 and BkfCnt1_1, which come from the
' steppers or other code. From these it composites many bitmaps onto the supplied canvas, and the
' order of its DrawImage calls sets which part covers which.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Staggers five offsets, Rt1_2 through Rt1_6, with phase counter Rt1_1. They rise in order,
    ''' each by 10 over its own 10-tick window, then fall in reverse order, Rt1_6 first, so all five
    ''' are back where they started after one cycle.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)
        ' Outside X in -260..1040 nothing advances, so the counter and every offset stay frozen at
        ' their current values until the object comes back into range.
        If (ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rt1_1(ti1_1) += 1
            ' Each window is followed by 10 idle ticks (11-20, 31-40, ...), so Rt1_2 reaches +10
            ' at tick 10 and holds while the later offsets rise.
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10) Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30) Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50) Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70) Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            ' The falling windows mirror the rising ones in reverse order, which keeps every
            ' offset's net change over a cycle at zero.
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110) Then
                ch_Teki1_1_Rt1_6(ti1_1) += -1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130) Then
                ch_Teki1_1_Rt1_5(ti1_1) += -1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150) Then
                ch_Teki1_1_Rt1_4(ti1_1) += -1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170) Then
                ch_Teki1_1_Rt1_3(ti1_1) += -1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190) Then
                ch_Teki1_1_Rt1_2(ti1_1) += -1
            End If
            ' The counter runs 1..201 and is set to 0 on tick 201, so the next call sees 1 again;
            ' one cycle is 201 calls.
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 201) Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Bobs Rt1_10 with a 41-call cycle driven by Rt1_9. Starting from 0, it goes +2 per tick to
    ''' +20 at tick 10, then -2 per tick to -20 at tick 30, then back to 0 at tick 40.
    ''' </summary>
    Private Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)
        If (ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rt1_9(ti1_1) += 1
            If (ch_Teki1_1_Rt1_9(ti1_1) >= 1 And ch_Teki1_1_Rt1_9(ti1_1) <= 10) Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If
            ' Windows 11-20 and 21-30 both subtract 2, giving one 20-tick fall from +20 to -20
            ' through the starting value.
            If (ch_Teki1_1_Rt1_9(ti1_1) >= 11 And ch_Teki1_1_Rt1_9(ti1_1) <= 20) Then
                ch_Teki1_1_Rt1_10(ti1_1) += -2
            End If
            If (ch_Teki1_1_Rt1_9(ti1_1) >= 21 And ch_Teki1_1_Rt1_9(ti1_1) <= 30) Then
                ch_Teki1_1_Rt1_10(ti1_1) += -2
            End If
            If (ch_Teki1_1_Rt1_9(ti1_1) >= 31 And ch_Teki1_1_Rt1_9(ti1_1) <= 40) Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If
            ' Tick 41 only resets the counter and changes no offset.
            If (ch_Teki1_1_Rt1_9(ti1_1) >= 41) Then
                ch_Teki1_1_Rt1_9(ti1_1) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Longer version of the five-offset stagger that drives seven offsets, Rt1_2 through Rt1_8. It
    ''' shares the Rt1_1 counter and the offset arrays with Kaihei2_6, so both advance the same
    ''' state for an index.
    ''' </summary>
    Private Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)
        If (ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rt1_1(ti1_1) += 1
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10) Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30) Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50) Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70) Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110) Then
                ch_Teki1_1_Rt1_7(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130) Then
                ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If
            ' Closing begins with Rt1_8, the last to open, and ends with Rt1_2 in 261-270, again
            ' leaving every offset's net change at zero.
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150) Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170) Then
                ch_Teki1_1_Rt1_7(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190) Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 201 And ch_Teki1_1_Rt1_1(ti1_1) <= 210) Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 221 And ch_Teki1_1_Rt1_1(ti1_1) <= 230) Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 241 And ch_Teki1_1_Rt1_1(ti1_1) <= 250) Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 261 And ch_Teki1_1_Rt1_1(ti1_1) <= 270) Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If
            ' This cycle is 281 calls; the reset threshold must stay above the last window
            ' (261-270) or those closes would never run.
            If (ch_Teki1_1_Rt1_1(ti1_1) >= 281) Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swings Rot1_2 over a 361-call cycle: +1 per tick to +90 by tick 90, -1 per tick down to -90
    ''' by tick 270, then +1 back to the start by tick 360.
    ''' </summary>
    Private Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer)
        If (ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rot1_1(ti1_1) += 1
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 1 And ch_Teki1_1_Rot1_1(ti1_1) <= 90) Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 91 And ch_Teki1_1_Rot1_1(ti1_1) <= 180) Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 181 And ch_Teki1_1_Rot1_1(ti1_1) <= 270) Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 271 And ch_Teki1_1_Rot1_1(ti1_1) <= 360) Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If
            ' Tick 361 resets the counter without touching Rot1_2.
            If (ch_Teki1_1_Rot1_1(ti1_1) >= 361) Then
                ch_Teki1_1_Rot1_1(ti1_1) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns Rot1_3 as a steadily increasing value that wraps instead of swinging back.
    ''' </summary>
    Private Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer)
        If (ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040) Then
            ch_Teki1_1_Rot1_3(ti1_1) += 1
            ' Using >= 360 keeps the value in 0..359; it never holds 360.
            If (ch_Teki1_1_Rot1_3(ti1_1) >= 360) Then
                ch_Teki1_1_Rot1_3(ti1_1) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses a wider X window, -660..1940, than the other steppers, so this swing keeps running
    ''' further off each side.
    ''' </summary>
    Private Sub RoboFoot1_1_KakuDo2(ByVal ti1_1 As Integer)
        ' Rtk1_2 goes to +20 by tick 20, down to -20 by tick 60 and back by tick 80. The drawing
        ' routine uses it as a rotation angle in degrees.
        If (ch_Teki1_1_Px(ti1_1) >= -660 And ch_Teki1_1_Px(ti1_1) <= 1940) Then
            ch_Teki1_1_Rtk1_1(ti1_1) += 1
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 1 And ch_Teki1_1_Rtk1_1(ti1_1) <= 20) Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 21 And ch_Teki1_1_Rtk1_1(ti1_1) <= 40) Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 41 And ch_Teki1_1_Rtk1_1(ti1_1) <= 60) Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 61 And ch_Teki1_1_Rtk1_1(ti1_1) <= 80) Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If
            ' An 81-call cycle; tick 81 only resets the counter.
            If (ch_Teki1_1_Rtk1_1(ti1_1) >= 81) Then
                ch_Teki1_1_Rtk1_1(ti1_1) = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the composite object with its top-left reference at (Px-230, Py-118). Parts that need
    ''' rotation get their own transformed Graphics on the same bitmap, and all other parts go
    ''' through the untransformed g.
    ''' </summary>
    Private Sub DisplayTeki1_1_Fbs56_No3(ByVal CanvasWork As System.Drawing.Bitmap, ByVal ti1_1 As Integer)

        Dim g1 As System.Drawing.Graphics
        Dim mtx As New System.Drawing.Drawing2D.Matrix
        ' Pivot works out to (Px+132, Py+39), the left end of the arm image drawn below at
        ' (Px+132, Py-6), so the arm swings about that end by Rtk1_2 degrees.
        mtx.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 362, ch_Teki1_1_Py(ti1_1) - 118 + 112 + 45))
        ' Each rotated part gets its own Graphics from FromImage, so a rotation set here applies
        ' only to the draws on this object.
        g1 = System.Drawing.Graphics.FromImage(CanvasWork)
        g1.Transform = mtx
        ' Width 170-17*BkfCnt1_1 shortens the strip by 17 px per count. For example, BkfCnt1_1 = 4
        ' gives 102, and 10 gives 0.
        g1.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 362 + 310, ch_Teki1_1_Py(ti1_1) - 118 + 112 + 49, (170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (38))
        g1.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 362, ch_Teki1_1_Py(ti1_1) - 118 + 112, (336), (148))
        Dim g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
        ' The body is drawn after the first rotated arm and before the second, so it covers the
        ' first copy and is covered by the second.
        g.DrawImage(PicSt3_J03_Robo00.Image, ch_Teki1_1_Px(ti1_1) - 230, ch_Teki1_1_Py(ti1_1) - 118, (490), (266))
        Dim g2 As System.Drawing.Graphics
        Dim mtx2 As New System.Drawing.Drawing2D.Matrix
        ' The negated angle swings this copy opposite to the first. When Rtk1_2 is +15, one copy
        ' sits at +15 degrees and this one at -15 about the same pivot.
        mtx2.RotateAt((0 - ch_Teki1_1_Rtk1_2(ti1_1)), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 362, ch_Teki1_1_Py(ti1_1) - 118 + 112 + 45))
        g2 = System.Drawing.Graphics.FromImage(CanvasWork)
        g2.Transform = mtx2
        g2.DrawImage(PicSt3_J03_Robo01_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 362 + 310, ch_Teki1_1_Py(ti1_1) - 118 + 112 + 49, (170 - 17 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (38))
        g2.DrawImage(PicSt3_J03_Robo01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 362, ch_Teki1_1_Py(ti1_1) - 118 + 112, (336), (148))
        ' The sums reduce to simple offsets. This part sits at (Px+73, Py-159), and the three
        ' parts below hang from it.
        g.DrawImage(PicSt3_Fbs0_6.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136, (188), (286))
        ' Rt1_10 moves these parts vertically with factors 3, 4 and 2. With Rt1_10 in -20..20 they
        ' travel up to 60, 80 and 40 px, so they drift apart rather than moving as one block.
        g.DrawImage(PicSt3_Fbs0_2.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 - 159, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 + 34 - 3 * ch_Teki1_1_Rt1_10(ti1_1), (226), (168))
        g.DrawImage(PicSt3_Fbs0_8.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 - 438, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 + 67 - 4 * ch_Teki1_1_Rt1_10(ti1_1), (360), (200))
        g.DrawImage(PicSt3_Fbs0_7.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 2 * ch_Teki1_1_Rt1_10(ti1_1), (520), (260))
        Dim g3 As System.Drawing.Graphics
        Dim mtx3 As New System.Drawing.Drawing2D.Matrix
        ' Pivot (Px+613, Py+80-3*Rt1_10) is 18 px below the strip's top edge, at the left-centre
        ' of the 36-px strip. The +20 and -20 copies fan out from that point.
        mtx3.RotateAt((20), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 229, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82 + 18))
        g3 = System.Drawing.Graphics.FromImage(CanvasWork)
        g3.Transform = mtx3
        g3.DrawImage(PicSt3_Fbs0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 229, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        Dim g4 As System.Drawing.Graphics
        Dim mtx4 As New System.Drawing.Drawing2D.Matrix
        mtx4.RotateAt((-20), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 229, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82 + 18))
        g4 = System.Drawing.Graphics.FromImage(CanvasWork)
        g4.Transform = mtx4
        g4.DrawImage(PicSt3_Fbs0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 229, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        ' The unrotated copy fills the middle of the fan. The next one is a separate strip 165 px
        ' lower and 3 px further left.
        g.DrawImage(PicSt3_Fbs0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 229, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        g.DrawImage(PicSt3_Fbs0_5_Bkf01.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296 + 226, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1) + 82 + 165, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        ' Drawn after its strips, so this 240x360 part, at Px+384, covers their left ends where
        ' they meet its right edge at Px+624.
        g.DrawImage(PicSt3_Fbs0_5.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 242 + 15 + 296, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 136 + 204 - 65 - 3 * ch_Teki1_1_Rt1_10(ti1_1), (240), (360))
        g.DrawImage(PicSt3_Fbs0_0.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225, ch_Teki1_1_Py(ti1_1) - 118 + 8, (120), (60))
        ' These upper parts shift horizontally with Rt1_10 at rates 1, 2 and 4, while their Y
        ' stays fixed.
        g.DrawImage(PicSt3_Fbs0_1.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 + ch_Teki1_1_Rt1_10(ti1_1), ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36, (120), (60))
        g.DrawImage(PicSt3_Fbs0_1.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 181 + 2 * ch_Teki1_1_Rt1_10(ti1_1) - 256 + 186, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 47 + 93 - 35, (120), (60))
        g.DrawImage(PicSt3_Fbs0_3.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 181 + 4 * ch_Teki1_1_Rt1_10(ti1_1) - 256, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 47 + 93, (320), (60))
        g.DrawImage(PicSt3_Fbs0_2.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 181 + 2 * ch_Teki1_1_Rt1_10(ti1_1), ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 47, (226), (168))
        Dim g5 As System.Drawing.Graphics
        Dim mtx5 As New System.Drawing.Drawing2D.Matrix
        ' Here the offset is +3*Rt1_10, so this upper group moves vertically opposite to the lower
        ' group, which uses -3*Rt1_10.
        mtx5.RotateAt((20), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 227, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81 + 18))
        g5 = System.Drawing.Graphics.FromImage(CanvasWork)
        g5.Transform = mtx5
        ' Same fan as the lower group: a strip at (Px+331, Py-251+3*Rt1_10) rotated by plus and
        ' minus 20 degrees about a point 18 px down its left edge.
        g5.DrawImage(PicSt3_Fbs0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 227, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        Dim g6 As System.Drawing.Graphics
        Dim mtx6 As New System.Drawing.Drawing2D.Matrix
        mtx6.RotateAt((-20), New Point(ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 227, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81 + 18))
        g6 = System.Drawing.Graphics.FromImage(CanvasWork)
        g6.Transform = mtx6
        g6.DrawImage(PicSt3_Fbs0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 227, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        g.DrawImage(PicSt3_Fbs0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 227, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        g.DrawImage(PicSt3_Fbs0_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273 + 221, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1) + 81 + 162, (240 - 24 * ch_Teki1_1_BkfCnt1_1(ti1_1)), (36))
        g.DrawImage(PicSt3_Fbs0_5.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91 + 273, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 - 37 + 3 * ch_Teki1_1_Rt1_10(ti1_1), (240), (360))
        ' Drawn last, so this part covers everything beneath it.
        g.DrawImage(PicSt3_Fbs0_4.Image, ch_Teki1_1_Px(ti1_1) - 230 + 225 - 73 - 91, ch_Teki1_1_Py(ti1_1) - 118 + 8 - 36 - 149 + 2 * ch_Teki1_1_Rt1_10(ti1_1), (360), (200))
        ' All six extra Graphics objects and six matrices were created for this call alone and are
        ' released here; none is kept between frames.
        g.Dispose() : g1.Dispose() : g2.Dispose() : g3.Dispose() : g4.Dispose() : g5.Dispose() : g6.Dispose()
        mtx.Dispose() : mtx2.Dispose() : mtx3.Dispose() : mtx4.Dispose() : mtx5.Dispose() : mtx6.Dispose()

    End Sub
End Class
