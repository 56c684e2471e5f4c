' Keeps enemy projectiles in parallel 2-D arrays indexed by owner row and slot. The arrays are
' fields of Form1 shared with its other partial files. Init parks every slot and clears the
' per-row counters. Set counts its own calls per owner row and, at fixed counts, has Put fill
' 18-slot rings. Move advances active slots, retires those that leave the field and flags a player
' hit. The two Draw methods paint active slots onto a caller-supplied bitmap, each one rotated
' about its own centre. Nothing happens in Set, Put's positioning or either Draw unless m_Back_No
' is between 1 and 7.
Imports System.Runtime.InteropServices
Imports System.Media
Imports Microsoft.Win32
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'キャンバス関連

    Private Sub DrawTeki1_1_V18_108_En_C_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        ' Draws every active slot of the C arrays for three row ranges, 0 to 30, 34 to 45 and the
        ' single row ch_Teki1_1_MAX. Rows 31 to 33 and any other rows are skipped even when
        ' active. Each sprite gets its own Matrix and Graphics, so one sprite's rotation never
        ' carries over to the next.
        Dim matrix As System.Drawing.Drawing2D.Matrix
        Dim gr As System.Drawing.Graphics

        ' Outside backgrounds 1 to 7 nothing is drawn, even if slots are still active.
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' 18 + 10 + 2 evaluates to 30, so this pass covers rows 0 to 30 inclusive.
            For i = 0 To 18 + 10 + 2
                For j = 0 To ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        ' The angle is (135 + dr) * 180 / π, rounded to whole degrees by CInt.
                        ' RotateAt pivots around the slot's own (x, y), so the sprite turns in
                        ' place rather than orbiting the bitmap origin.
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))

                        ' The transform is set on a fresh Graphics, so it is in force for the
                        ' DrawImage calls below and is released again by the Dispose pair at the
                        ' end of this block.
                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix
                        ' The destination rectangle is centred on (x, y) by subtracting half its
                        ' size, here 40x16 at (x-20, y-8). Source and destination sizes match, so
                        ' the image is cut from its top-left corner without scaling. The same
                        ' centring rule applies to every sprite below.
                        If 0 <= i And i <= 18 Then
                            gr.DrawImage(Me.PicZak3y_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 20), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 8)), New System.Drawing.Size(40, 16)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(40, 16)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        ' Row 19 uses a 42x18 sprite centred by (-21, -9).
                        If i = 19 Then
                            gr.DrawImage(Me.PicSt3_Sfs0_7_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(42, 18)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(42, 18)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        ' Rows 20 and 21 and rows 22 to 27 draw the same 46x18 image with the same
                        ' offsets, so these two branches give identical output.
                        If i = 20 Or i = 21 Then
                            gr.DrawImage(Me.PicSt3_Sfs0_0_Op0_1_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(46, 18)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 18)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If 22 <= i And i <= 27 Then
                            gr.DrawImage(Me.PicSt3_Sfs0_0_Op0_1_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(46, 18)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 18)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If

                        ' Row 28 uses a 46x20 sprite, and rows 29 and 30 use a 46x22 sprite. The
                        ' vertical offset is half the height in each case: 10 and 11.
                        If i = 28 Then
                            gr.DrawImage(Me.PicSt3_Sfs1_5_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(46, 20)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 20)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If i = 29 Or i = 30 Then
                            gr.DrawImage(Me.PicSt3_Sfs1_1_Op1_1_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 11)), New System.Drawing.Size(46, 22)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 22)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        ' Both objects are disposed after every sprite because a new pair is
                        ' created per active slot. Skipping this would leak one GDI+ Graphics and
                        ' one Matrix per slot drawn.
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next
            ' Second pass: 34 + 11 evaluates to 45, so rows 34 to 45 are drawn. They are split
            ' into 34-38 (50x18), 39-42 (48x20) and 43-45 (46x16).
            For i = 34 To 34 + 11
                For j = 0 To ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))

                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix

                        If 34 <= i And i <= 38 Then
                            gr.DrawImage(Me.PicSt3_S03_Robo0_6_Val00.Image, _
                                New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 25), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(50, 18)), _
                                New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(50, 18)), _
                                System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If 39 <= i And i <= 42 Then
                            gr.DrawImage(Me.PicSt3_Sfs2_0_Op2_0_Val00.Image, _
                                New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 24), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(48, 20)), _
                                New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(48, 20)), _
                                System.Drawing.GraphicsUnit.Pixel)
                        End If
                        If 43 <= i And i <= 45 Then
                            gr.DrawImage(Me.PicSt3_Sfs2_7_Val00.Image, _
                                New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 8)), New System.Drawing.Size(46, 16)), _
                                New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 16)), _
                                System.Drawing.GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next
            ' The last pass covers only the row at index ch_Teki1_1_MAX. That row always draws the
            ' 46x14 image, so no row test is needed.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To ch_Teki1_1_V18_108_En_C_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_C_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_C_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j))))

                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix

                        gr.DrawImage(Me.PicSt3_Fbs0_3_Val00.Image, _
                            New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_x(i, j) - 23), CInt(ch_Teki1_1_V18_108_En_C_Val0_0_0_y(i, j) - 7)), New System.Drawing.Size(46, 14)), _
                            New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(46, 14)), _
                            System.Drawing.GraphicsUnit.Pixel)
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets every slot of the T Val0 arrays for all owner rows to an inactive state. The parked
    ''' position (3830, 360) lies beyond the x limit of 1340 that Move uses, so it is off the drawn
    ''' field.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_T_Val0_0_0()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX
                ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 0
            Next
            ' The per-row firing counter used by SetTeki1_1_V18_108_En_T_Val0_0_0 is cleared too,
            ' so its firing schedule restarts from the first ring.
            ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Spawns one T Val0 projectile for owner row Kazu0 at slot Kazu1. The spawn point is derived
    ''' from the owner's ch_Teki1_1_Px/Py, and the direction from which 18-slot ring the slot
    ''' belongs to.
    ''' </summary>
    Private Sub PutTeki1_1_V18_108_En_T_Val0_0_0(ByVal Kazu0 As Integer, _
                                                 ByVal Kazu1 As Integer)
        ' A slot that is already active is left untouched. A ring slot still in flight is
        ' therefore not restarted when the next ring fires.
        If ch_Teki1_1_V18_108_En_T_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The spawn position is assigned only on backgrounds 1 to 7 and only for rows 28,
            ' 31-33 and ch_Teki1_1_MAX. Otherwise the slot keeps its stored x and y, for example
            ' the parked value, yet it is still activated below.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' The offsets reduce to x = Px + 383 and y = Py - 239. For example, with Px = 500
                ' and Py = 400 the spawn point is (883, 161).
                If Kazu0 = 28 Then
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 115 + 28 + 17 + 13 + 440
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 65 - 26 - 61 - 110 + 23
                End If
                ' For rows 31 to 33 the offsets reduce to x = Px - 230 and y = Py + 14.
                If 31 <= Kazu0 And Kazu0 <= 33 Then
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 230
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 118 + 132
                End If
                ' For the last row, the x terms sum to -350, giving x = Px - 350.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) _
                    - 230 + 225 - 73 - 91 + 242 _
                    + 15 - 438 * 1
                    ' The y terms sum to +212, giving y = Py + 212 - 4 * Rt1_10. For example, with
                    ' Py = 300 and Rt1_10 = 5 the result is y = 492.
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) _
                    - 118 + 8 - 36 - 149 _
                    + 136 + 204 + 67 - 4 * ch_Teki1_1_Rt1_10(Kazu0) _
                    + 100
                End If
            End If
            ' Slots 0 to 107 get a speed of 16 on both axes. Slots above 107 keep whatever dx and
            ' dy they already hold.
            If 0 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each group of 18 slots forms a full ring, with 18 steps of 20 degrees covering 360.
            ' The angle is offset by π, so the first slot of a group points toward negative x. For
            ' example, slot 20 is the third slot of its group, giving 40° + 180° = 220°, about
            ' 3.84 radians.
            If 0 <= Kazu1 And Kazu1 <= 17 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            End If
            If 18 <= Kazu1 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            End If
            If 36 <= Kazu1 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            End If
            If 54 <= Kazu1 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            End If
            If 72 <= Kazu1 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            End If
            If 90 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            End If
            ' The remaining per-slot fields are cleared so no state from an earlier flight
            ' survives. Setting active last makes the slot visible to Move and Draw.
            ch_Teki1_1_V18_108_En_T_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_T_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Advances the firing counter for owner row Kazu0 by one per call and fires one 18-slot ring
    ''' at each of the counts 10, 15, 30, 35, 50 and 55. The result is three pairs of rings five
    ''' calls apart, repeating every 200 calls.
    ''' </summary>
    Private Sub SetTeki1_1_V18_108_En_T_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' And binds tighter than Or here, so the test reads: row 28, or rows 31 to 33, or the
            ' last row. Other rows do not advance their counter at all.
            If Kazu0 = 28 Or 31 <= Kazu0 And Kazu0 <= 33 Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) += 1
                ' Each check compares for exact equality, so every count fires once per cycle.
                ' Count 0 fires nothing, because the counter is incremented before it is tested.
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 10 Then
                    For j = 0 To 17
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 15 Then
                    For j = 18 To 35
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 30 Then
                    For j = 36 To 53
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 35 Then
                    For j = 54 To 71
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 50 Then
                    For j = 72 To 89
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 55 Then
                    For j = 90 To 107
                        PutTeki1_1_V18_108_En_T_Val0_0_0(Kazu0, j)
                    Next
                End If

                ' Both branches reset the counter once it reaches 200. The next call then starts
                ' the cycle again at 1, and the first ring fires 10 calls later.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 0
                    End If
                Else
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_cnt(Kazu0) = 0
                    End If
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Moves every active T Val0 slot of every owner row one step. It then retires slots that leave
    ''' the field and tests the remaining position against the player's hit box.
    ''' </summary>
    Private Sub MoveTeki1_1_V18_108_En_T_Val0_0_0()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX
                If ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 1 Then
                    ' With dx and dy both 16 from Put, each call moves the slot 16 units along
                    ' angle dr. For example, dr = π gives x - 16 with y unchanged.
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) += _
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_dx(i, j) _
                        * Math.Cos(ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) += _
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_dy(i, j) _
                        * Math.Sin(ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j))

                    ' The field limits are x in (-60, 1340) and y in (-60, 780). A slot at or past
                    ' any limit is parked at (3830, 355) and deactivated, which frees it for a
                    ' later Put.
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) <= -60 _
                            Or 640 * 2 + 60 <= ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) _
                        Or ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) <= -60 _
                            Or 400 * 2 - 20 <= ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) Then
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 0
                    End If

                    ' This test runs even for a slot parked just above, but the parked x of 3830
                    ' can only match a player box whose Px lies between 3780 and 3810.
                    If 0 < ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) Then
                        ' The box test runs if the player is active or has not yet been hit. A
                        ' slot tested while the player is inactive but BonBon is still 0 can also
                        ' set the flag.
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            ' The hit box is 30 wide and 40 tall, from (Px + 20, Py + 30) to (Px +
                            ' 50, Py + 70), inclusive at both ends. For example, with the player
                            ' at (100, 200), a slot at (130, 250) hits.
                            If (ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And _
                                (ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And _
                                    (ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70) Then
                                    ' Only the player flag is set. The projectile stays active and
                                    ' keeps moving, so it may meet the box again on later calls.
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
    ''' Draws the active T Val0 slots for the same rows that Put positions: 28, 31 to 33 and
    ''' ch_Teki1_1_MAX. Rotation and centring follow the same scheme as the C drawing above.
    ''' </summary>
    Private Sub DrawTeki1_1_V18_108_En_T_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)

        Dim matrix As System.Drawing.Drawing2D.Matrix
        Dim gr As System.Drawing.Graphics

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' 28 + 0 to 28 + 0 is the single row 28, drawn with the 42x18 image centred by (-21,
            ' -9).
            For i = 28 + 0 To 28 + 0
                For j = 0 To ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j))))

                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix

                        If i = 28 Then
                            gr.DrawImage(Me.PicSt3_Sfs0_7_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(42, 18)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(42, 18)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next
            For i = 31 To 31 + 2
                For j = 0 To ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j))))

                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix

                        If 31 <= i And i <= 33 Then
                            gr.DrawImage(Me.PicSt3_Sfs0_7_Val00.Image, _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) - 21), CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) - 9)), New System.Drawing.Size(42, 18)), _
                                         New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(42, 18)), _
                                         System.Drawing.GraphicsUnit.Pixel)
                        End If
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next
            ' The last row uses a larger 52x20 image, centred by (-26, -10).
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For j = 0 To ch_Teki1_1_V18_108_En_T_Val0_0_0_MAX
                    If ch_Teki1_1_V18_108_En_T_Val0_0_0_active(i, j) = 1 Then
                        matrix = New System.Drawing.Drawing2D.Matrix()
                        matrix.RotateAt(CSng(CInt((135 + ch_Teki1_1_V18_108_En_T_Val0_0_0_dr(i, j)) * 180 / Math.PI)), _
                                        New Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j)), _
                                                  CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j))))

                        gr = System.Drawing.Graphics.FromImage(CanvasWork)
                        gr.Transform = matrix

                        gr.DrawImage(Me.PicSt3_Fbs0_8_Val00.Image, _
                                     New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_x(i, j) - 26), CInt(ch_Teki1_1_V18_108_En_T_Val0_0_0_y(i, j) - 10)), New System.Drawing.Size(52, 20)), _
                                     New System.Drawing.Rectangle(New System.Drawing.Point(0, 0), New System.Drawing.Size(52, 20)), _
                                     System.Drawing.GraphicsUnit.Pixel)
                        gr.Dispose()
                        matrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Resets the T Val1 arrays the same way the T Val0 reset does: every slot is parked at (3830,
    ''' 360) and deactivated, and each owner row's counter returns to 0.
    ''' </summary>
    Private Sub InitTeki1_1_V18_108_En_T_Val1_0_0()
        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_V18_108_En_T_Val1_0_0_MAX
                ch_Teki1_1_V18_108_En_T_Val1_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_T_Val1_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_T_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_T_Val1_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_V18_108_En_T_Val1_0_0_cnt(i) = 0
        Next
    End Sub

End Class
