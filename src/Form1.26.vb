' Three families of per-row sprite pools (V3_Val0_0_0, V3_Val1_0_0, MJ_V3_Val0_0_0) are kept in
' parallel 2D arrays indexed by a ch_Teki1_1 row (0 to ch_Teki1_1_MAX) and a slot (0 to 59). Init
' parks every slot inactive. The Set routine is called once per tick for a row; it advances that
' row's counter and, every fifth count, has Put activate three slots placed relative to the row's
' ch_Teki1_1_Px/Py. Move steers each active slot through a MovePtn helper keyed on its drt timer,
' steps it along its heading, culls it off screen and tests it against the ch_Jiki1_1 box. Draw
' paints active slots rotated by their heading, and only while m_Back_No is 1 to 7.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Paints active V3_Val0_0_0 slots in three bands: rows 9–21, rows 31–45, and row
    ''' ch_Teki1_1_MAX. Rows 22–30 are never drawn here. Each band picks its image by row range, and
    ''' each image is centred on the slot position.
    ''' </summary>
    Private Sub DrawTeki1_1_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            Dim i, j, ii, jj As Integer
            Dim graph As Graphics
            Dim mat As System.Drawing.Drawing2D.Matrix
            ' Do…Loop Until runs the body before testing, so this band always covers rows 9
            ' through 21 inclusive.
            i = 9
            Do
                j = 0
                Do
                    ' A new Matrix and Graphics are made and disposed for each slot, so one slot's
                    ' rotation never carries over to the next draw.
                    If ch_Teki1_1_V3_Val0_0_0_active(i, j) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        ' The heading dr is in radians and is turned into degrees plus 180, then
                        ' rounded by CInt. For example, dr = π gives 360, which is no visible
                        ' turn, and dr = 0 gives 180. Rotating about the slot's own point keeps
                        ' the sprite centred where it is.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j), ch_Teki1_1_V3_Val0_0_0_y(i, j)))
                        graph = Graphics.FromImage(CanvasWork)
                        graph.Transform = mat
                        If i >= 9 And i <= 18 Then
                            ' The destination is offset by half its size (36×12 gives −18, −6) so
                            ' the image centre lands on the slot point. The source is the image's
                            ' top-left 36×12 pixels, so the image is drawn unscaled.
                            graph.DrawImage(PicZak3y_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 18, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 6), New Size(36, 12)), New Rectangle(New Point(0, 0), New System.Drawing.Size(36, 12)), GraphicsUnit.Pixel)
                        End If
                        If i = 19 Then
                            graph.DrawImage(PicSt3_Sfs0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 23, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 9), New Size(46, 18)), New Rectangle(New Point(0, 0), New System.Drawing.Size(46, 18)), GraphicsUnit.Pixel)
                        End If
                        ' Rows 20 and 21 share one image; row 19 has its own larger one.
                        If i = 20 Or i = 21 Then
                            graph.DrawImage(PicSt3_Sfs0_0_Op0_1_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 25, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 8), New Size(50, 16)), New Rectangle(New Point(0, 0), New System.Drawing.Size(50, 16)), GraphicsUnit.Pixel)
                        End If
                        graph.Dispose()
                        mat.Dispose()
                    End If
                    j = j + 1
                Loop Until j = 60
                i = i + 1
            Loop Until i > 21
            ' The second band covers rows 31 to 45, and each sub-range of rows has its own image
            ' and half-size offsets.
            i = 31
            Do
                j = 0
                Do
                    If ch_Teki1_1_V3_Val0_0_0_active(i, j) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j), ch_Teki1_1_V3_Val0_0_0_y(i, j)))
                        graph = Graphics.FromImage(CanvasWork)
                        graph.Transform = mat
                        If i >= 31 And i <= 33 Then
                            graph.DrawImage(PicSt3_J03_Robo00_Val03.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 21, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 7), New Size(42, 14)), New Rectangle(New Point(0, 0), New System.Drawing.Size(42, 14)), GraphicsUnit.Pixel)
                        End If
                        If i >= 34 And i <= 38 Then
                            graph.DrawImage(PicSt3_J03_Robo00_Val07.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 29, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 11), New Size(58, 22)), New Rectangle(New Point(0, 0), New System.Drawing.Size(58, 22)), GraphicsUnit.Pixel)
                        End If
                        If i >= 39 And i <= 42 Then
                            graph.DrawImage(PicSt3_Sfs2_0_Op2_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 24, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 9), New Size(48, 18)), New Rectangle(New Point(0, 0), New System.Drawing.Size(48, 18)), GraphicsUnit.Pixel)
                        End If
                        If i >= 43 And i <= 45 Then
                            graph.DrawImage(PicSt3_Sfs2_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(i, j) - 24, ch_Teki1_1_V3_Val0_0_0_y(i, j) - 11), New Size(48, 22)), New Rectangle(New Point(0, 0), New System.Drawing.Size(48, 22)), GraphicsUnit.Pixel)
                        End If
                        graph.Dispose()
                        mat.Dispose()
                    End If
                    j = j + 1
                Loop Until j = 60
                i = i + 1
            Loop Until i > 45
            ' The loop starts and ends at ch_Teki1_1_MAX, so only that single row is drawn, with
            ' one image for all its slots.
            ii = ch_Teki1_1_MAX
            Do
                jj = 0
                Do
                    If ch_Teki1_1_V3_Val0_0_0_active(ii, jj) = 1 Then
                        Dim graph3 As Graphics
                        Dim mat3 As New System.Drawing.Drawing2D.Matrix
                        mat3.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(ii, jj) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(ii, jj), ch_Teki1_1_V3_Val0_0_0_y(ii, jj)))
                        graph3 = Graphics.FromImage(CanvasWork)
                        graph3.Transform = mat3
                        graph3.DrawImage(PicSt3_J03_Robo00_Val09.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ii, jj) - 29, ch_Teki1_1_V3_Val0_0_0_y(ii, jj) - 10), New Size(58, 20)), New Rectangle(New Point(0, 0), New System.Drawing.Size(58, 20)), GraphicsUnit.Pixel)
                        graph3.Dispose()
                        mat3.Dispose()
                    End If
                    jj = jj + 1
                Loop Until jj = 60
                ii = ii + 1
            Loop Until ii > ch_Teki1_1_MAX
        End If
    End Sub
    ''' <summary>
    ''' Resets every slot of every row to inactive with zero speed and heading, and zeroes each
    ''' row's spawn counter. The parking point (3830, 355) lies outside Move's cull box, but
    ''' inactive slots are not moved, so it is only a resting value.
    ''' </summary>
    Private Sub InitTeki1_1_V3_Val1_0_0()
        Dim i, j As Integer
        i = 0
        Do
            j = 0
            Do
                ch_Teki1_1_V3_Val1_0_0_x(i, j) = 3830
                ch_Teki1_1_V3_Val1_0_0_y(i, j) = 355
                ch_Teki1_1_V3_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V3_Val1_0_0_active(i, j) = 0
                j = j + 1
            Loop Until j = 60
            ch_Teki1_1_V3_Val1_0_0_cnt(i) = 0
            i = i + 1
        Loop Until i > ch_Teki1_1_MAX
    End Sub
    ''' <summary>
    ''' Activates one slot only if it is currently inactive; a spawn request for a busy slot is
    ''' dropped, and the slot keeps its flight.
    ''' </summary>
    Private Sub PutTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' For rows 34–38 the constants fold to x = Px − 147 + 0.5·Rtk1_2 and y = Py − 150
                ' + 0.5·Rtk1_2. For rows outside the three cases, or when m_Back_No is outside
                ' 1–7, x and y keep their parked values.
                If Kazu0 >= 34 And Kazu0 <= 38 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 216 - 36 - 97 + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0)
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 33 - 53 + 11 + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) + 35
                End If
                ' This folds to x = Px − 136 and y = Py − 119 for rows 43 to 45.
                If Kazu0 >= 43 And Kazu0 <= 45 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 45 - 91
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 115 - 26 + 22
                End If
                ' This folds to x = Px − 329 + 2·Rt1_10 and y = Py − 105 for the last row.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 225 - 73 - 181 + 2 * ch_Teki1_1_Rt1_10(Kazu0) - 256 + 186
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 8 - 36 - 47 + 93 - 35 + 30
                End If
            End If
            ' Both speed factors are 15 and the heading starts at π. Since cos π = −1 and sin π ≈
            ' 0, the first step moves x by −15 until a MovePtn helper changes dr.
            ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
            ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
            ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
            ch_Teki1_1_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Private Sub Set_Put1_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Activates slot ie1 when the row counter reaches 5 + 5·ie1; for example, slot 2 fires at
        ' count 15.
        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' At count 5 + 5·ie1, slots ie1, 20 + ie1 and 40 + ie1 are activated together, one in each
    ''' 20-slot group. For example, at count 20 (ie1 = 3), slots 3, 23 and 43 fire. Move gives each
    ''' group its own heading.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 40 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Works only for rows 34–38, rows 43–45 and row ch_Teki1_1_MAX, while m_Back_No is 1–7. The
    ''' counter is raised before the checks, so the first call sees 1. The volleys fall at counts 5,
    ''' 10, … 100, which covers ie1 0 to 19.
    ''' </summary>
    Private Sub SetTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 And (Kazu0 >= 34 And Kazu0 <= 38 Or Kazu0 >= 43 And Kazu0 <= 45 Or Kazu0 = ch_Teki1_1_MAX) Then
            Dim ie1 As Integer
            ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_V3_Val1_0_0(Kazu0, ie1)
            Next ie1
            ' The wrap is checked after spawning, so each 200-call cycle gives 20 volleys followed
            ' by 100 idle calls. Slots that are still flying when their number comes round again
            ' are not respawned.
            If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Used for straight flight. While drt is 1 to 300, the heading is held at Suuji1 degrees. At
    ''' 301, drt goes back to 0, and Move's next increment starts the hold again. Move raises drt
    ''' before calling, so drt is never 0 here.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Used for turning flight. For drt 1–5 the heading is set to Suuji1. From 6 to 300 it gains
    ''' Suuji2 degrees on every call. With Suuji1 = 180 and Suuji2 = 1, drt 300 gives 475°. After
    ''' drt resets, the next increment snaps the heading back to Suuji1.
    ''' </summary>
    Private Sub MovePtnTeki1_1_V3_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Steps every active V3_Val1_0_0 slot in all rows. The steering branches run only for the rows
    ''' that Set spawns, while the movement, culling and hit test apply to any active slot.
    ''' </summary>
    Private Sub MoveTeki1_1_V3_Val1_0_0()
        Dim i, j, ij As Integer
        i = 0
        Do
            j = 0
            Do
                If ch_Teki1_1_V3_Val1_0_0_active(i, j) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Rows 34–38 and 43–45 turn at 1° per call. The three slot groups start at
                        ' 180°, 188° and 172°, a spread of ±8° around straight-left.
                        If i >= 34 And i <= 38 Or i >= 43 And i <= 45 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n56(i, j, 180, 1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n56(i, j, 180 + 8, 1)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n56(i, j, 180 - 8, 1)
                            End If
                        End If
                        ' The last row flies straight with the same three-way spread, since its
                        ' heading is held rather than turned.
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V3_Val1_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n24_25(i, j, 180)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n24_25(i, j, 180 + 8)
                            End If
                            If j >= 40 And j <= 59 Then
                                MovePtnTeki1_1_V3_Val1_0_0_n24_25(i, j, 180 - 8)
                            End If
                        End If
                    End If
                    ' The slot moves by dx·cos(dr) and dy·sin(dr). For 188°, this is about −14.85
                    ' in x and −2.09 in y, so with GDI's downward y the slot drifts up.
                    ch_Teki1_1_V3_Val1_0_0_x(i, j) += ch_Teki1_1_V3_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V3_Val1_0_0_dr(i, j))
                    ch_Teki1_1_V3_Val1_0_0_y(i, j) += ch_Teki1_1_V3_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V3_Val1_0_0_dr(i, j))
                    ' The cull bounds are x at or below -60 or at or above 1340, and y at or below
                    ' -600 or at or above 1320. dr and drt are not cleared here; Put resets them
                    ' before the slot is reused.
                    If ch_Teki1_1_V3_Val1_0_0_x(i, j) <= -60 Or ch_Teki1_1_V3_Val1_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V3_Val1_0_0_y(i, j) <= -600 Or ch_Teki1_1_V3_Val1_0_0_y(i, j) >= 1320 Then
                        ' A culled slot is parked at the Init point and marked inactive, which
                        ' frees it for Put.
                        ch_Teki1_1_V3_Val1_0_0_x(i, j) = 3830
                        ch_Teki1_1_V3_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_V3_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_V3_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_V3_Val1_0_0_active(i, j) = 0
                    End If
                    ' This is the hit test against ch_Jiki1_1. The slot must be at x > 0 and fall
                    ' inside a 40×20 box, with x from Px+30 to Px+70 and y from Py+20 to Py+40. It
                    ' runs when Active is 1 or BonBon is 0. A hit only sets BonBon to 1, and the
                    ' slot stays active and keeps flying.
                    If ch_Teki1_1_V3_Val1_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
                j = j + 1
            Loop Until j = 60
            i = i + 1
        Loop Until i > ch_Teki1_1_MAX
    End Sub
    ''' <summary>
    ''' Paints active V3_Val1_0_0 slots for rows 34–38, rows 43–45 and row ch_Teki1_1_MAX, which are
    ''' the same rows Set spawns. Rotation and centring work as in the Val0 draw, with one image per
    ''' band.
    ''' </summary>
    Private Sub DrawTeki1_1_V3_Val1_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            Dim i, j, ii, jj As Integer
            Dim graph As Graphics
            Dim mat As System.Drawing.Drawing2D.Matrix
            i = 34
            Do
                j = 0
                Do
                    If ch_Teki1_1_V3_Val1_0_0_active(i, j) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        ' The V3_Val1 Put sets dr to π, so a new slot draws at 360°, unrotated,
                        ' until steering changes its heading.
                        mat.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val1_0_0_x(i, j), ch_Teki1_1_V3_Val1_0_0_y(i, j)))
                        graph = Graphics.FromImage(CanvasWork)
                        graph.Transform = mat
                        If i >= 34 And i <= 38 Then
                            graph.DrawImage(PicSt3_S03_Robo0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val1_0_0_x(i, j) - 24, ch_Teki1_1_V3_Val1_0_0_y(i, j) - 10), New Size(48, 20)), New Rectangle(New Point(0, 0), New System.Drawing.Size(48, 20)), GraphicsUnit.Pixel)
                        End If
                        graph.Dispose()
                        mat.Dispose()
                    End If
                    j = j + 1
                Loop Until j = 60
                i = i + 1
            Loop Until i > 38
            i = 43
            Do
                j = 0
                Do
                    If ch_Teki1_1_V3_Val1_0_0_active(i, j) = 1 Then
                        mat = New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(i, j) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val1_0_0_x(i, j), ch_Teki1_1_V3_Val1_0_0_y(i, j)))
                        graph = Graphics.FromImage(CanvasWork)
                        graph.Transform = mat
                        If i >= 43 And i <= 45 Then
                            graph.DrawImage(PicSt3_Sfs2_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val1_0_0_x(i, j) - 25, ch_Teki1_1_V3_Val1_0_0_y(i, j) - 10), New Size(50, 20)), New Rectangle(New Point(0, 0), New System.Drawing.Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        graph.Dispose()
                        mat.Dispose()
                    End If
                    j = j + 1
                Loop Until j = 60
                i = i + 1
            Loop Until i > 45
            ' This band again covers only the single row ch_Teki1_1_MAX.
            ii = ch_Teki1_1_MAX
            Do
                jj = 0
                Do
                    If ch_Teki1_1_V3_Val1_0_0_active(ii, jj) = 1 Then
                        Dim graph3 As Graphics
                        Dim mat3 As New System.Drawing.Drawing2D.Matrix
                        mat3.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(ii, jj) * 180 / System.Math.PI), New Point(ch_Teki1_1_V3_Val1_0_0_x(ii, jj), ch_Teki1_1_V3_Val1_0_0_y(ii, jj)))
                        graph3 = Graphics.FromImage(CanvasWork)
                        graph3.Transform = mat3
                        graph3.DrawImage(PicSt3_Fbs0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val1_0_0_x(ii, jj) - 24, ch_Teki1_1_V3_Val1_0_0_y(ii, jj) - 9), New Size(48, 18)), New Rectangle(New Point(0, 0), New System.Drawing.Size(48, 18)), GraphicsUnit.Pixel)
                        graph3.Dispose()
                        mat3.Dispose()
                    End If
                    jj = jj + 1
                Loop Until jj = 60
                ii = ii + 1
            Loop Until ii > ch_Teki1_1_MAX
        End If
    End Sub
    ''' <summary>
    ''' Resets the MJ_V3_Val0_0_0 pool in the same way, parking all 60 slots of every row and
    ''' zeroing each row's counter.
    ''' </summary>
    Private Sub InitTeki1_1_MJ_V3_Val0_0_0()
        Dim i, j As Integer
        i = 0
        Do
            j = 0
            Do
                ch_Teki1_1_MJ_V3_Val0_0_0_x(i, j) = 3830
                ch_Teki1_1_MJ_V3_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_MJ_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_active(i, j) = 0
                j = j + 1
            Loop Until j = 60
            ch_Teki1_1_MJ_V3_Val0_0_0_cnt(i) = 0
            i = i + 1
        Loop Until i > ch_Teki1_1_MAX
    End Sub
    ''' <summary>
    ''' Activates an inactive MJ slot. For rows 31–33 the constants fold to x = Px + 65 and y = Py −
    ''' 67. dr is not assigned here, so the slot keeps its last heading, which is 0 after Init.
    ''' </summary>
    Private Sub PutTeki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 31 And Kazu0 <= 33 Then
                    ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 230 + 295
                    ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 118 + 51
                End If
            End If
            ch_Teki1_1_MJ_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
            ch_Teki1_1_MJ_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
            ch_Teki1_1_MJ_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Same timing as the V3_Val1 single-slot spawn: slot ie1 fires at count 5 + 5·ie1.
    ''' </summary>
    Private Sub Set_Put1_Teki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' At count 5 + 5·ie1 this fires the matching slot in each of the three 20-slot groups.
    ''' </summary>
    Private Sub Set_Put3_Teki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Only rows 31–33 spawn MJ slots. The counter cycle matches the V3_Val1 Set, with volleys at 5
    ''' to 100 and a wrap at 200.
    ''' </summary>
    Private Sub SetTeki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 And (Kazu0 >= 31 And Kazu0 <= 33) Then
            Dim ie1 As Integer
            ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_MJ_V3_Val0_0_0(Kazu0, ie1)
            Next ie1
            If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' This is identical in logic to the V3_Val1 straight-flight helper, but it works on the MJ
    ''' arrays. The heading is held at Suuji1 degrees for drt 1–300, and drt resets at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' The MJ turning helper matches the V3_Val1 one. It sets the heading to Suuji1 for drt 1–5,
    ''' then adds Suuji2 degrees per call up to 300, and resets drt at 301.
    ''' </summary>
    Private Sub MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
End Class
