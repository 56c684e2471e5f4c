' Draws the player's ship and runs its main shot, with m_Jiki_No (1, 2 or 3) choosing the sprite,
' the launch angles and the flight path. InitJiki1_1Shot1_1 empties a pool of shot slots held in
' shared arrays indexed by slot number. While ch_Jiki1_1_Shot1_1_Py_Ft is 1, SetJiki1_1Shot1_1_J1
' steps a volley counter and, through Set_Ptn_Jiki1_1Shot1_1_J1, calls PutJiki1_1Shot1_1 to launch
' seven slots at once, one from each group of 50. MoveJiki1_1Shot1_1 then uses the MovePtn helpers
' to set each active slot's speed and angle, moves it, retires it at the bounds and tests it
' against every enemy. A slot's group of 50 decides its angle or turn, and a per-slot, per-enemy
' flag array records overlaps.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region "PictureBox_自機"
#End Region

    ''' <summary>
    ''' Draws ship type m_Jiki_No onto CanvasWork; any value other than 1, 2 or 3 draws nothing. The
    ''' exhaust strip is drawn first so the ship body, always 120 by 60, covers its overlap. Each
    ''' draw opens its own Graphics on the bitmap and disposes it at once.
    ''' </summary>
    Private Sub DisplayJiki1_1_1(ByVal CanvasWork As Bitmap)

        If m_Jiki_No = 1 Then
            'バックファイア表示////////////////////////////////////////////////////////////////////////////////
            With Graphics.FromImage(CanvasWork)
                ' The exhaust grows leftward by 8 pixels per step of ch_Jiki1_1_BkfCnt1_1 while
                ' its right edge stays at Px + 13: with a count of 3 it is 24 wide and starts at
                ' Px - 11. A count of 0 gives a width of 0.
                .DrawImage(Me.PicJiki01_Bkf01.Image, ch_Jiki1_1_Px - (8 * ch_Jiki1_1_BkfCnt1_1) + 13, ch_Jiki1_1_Py + 16, (8 * ch_Jiki1_1_BkfCnt1_1), 38)
                .Dispose()
            End With
            ' When Tenmetu is 1 the ship comes from a vertical strip sheet: frame ch_Jiki1_1_Acn
            ' is the 120 by 60 block starting 60 * Acn pixels down, so Acn 2 reads rows 120 to
            ' 179. Otherwise the whole plain image is scaled into 120 by 60.
            If Tenmetu = 1 Then
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki01t.Image,
                           New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)),
                           New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)),
                           GraphicsUnit.Pixel)
                    .Dispose()
                End With
            Else
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki01.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
                    .Dispose()
                End With
            End If
        End If
        If m_Jiki_No = 2 Then
            'バックファイア表示////////////////////////////////////////////////////////////////////////////////
            With Graphics.FromImage(CanvasWork)
                ' Ships 2 and 3 anchor the exhaust the same way, but 6 pixels below the ship's top
                ' instead of 16, and 40 or 50 pixels tall instead of 38.
                .DrawImage(Me.PicJiki02_Bkf01.Image, ch_Jiki1_1_Px - (8 * ch_Jiki1_1_BkfCnt1_1) + 13, ch_Jiki1_1_Py + 6, (8 * ch_Jiki1_1_BkfCnt1_1), 40)
                .Dispose()
            End With
            If Tenmetu = 1 Then
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki02t.Image,
                           New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)),
                           New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)),
                           GraphicsUnit.Pixel)
                    .Dispose()
                End With
            Else
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki02.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
                    .Dispose()
                End With
            End If
        End If
        If m_Jiki_No = 3 Then
            'バックファイア表示////////////////////////////////////////////////////////////////////////////////
            With Graphics.FromImage(CanvasWork)
                .DrawImage(Me.PicJiki03_Bkf01.Image, ch_Jiki1_1_Px - (8 * ch_Jiki1_1_BkfCnt1_1) + 13, ch_Jiki1_1_Py + 6, (8 * ch_Jiki1_1_BkfCnt1_1), 50)
                .Dispose()
            End With
            If Tenmetu = 1 Then
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki03t.Image,
                           New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)),
                           New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)),
                           GraphicsUnit.Pixel)
                    .Dispose()
                End With
            Else
                With Graphics.FromImage(CanvasWork)
                    .DrawImage(Me.PicJiki03.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
                    .Dispose()
                End With
            End If
        End If

    End Sub

    ''' <summary>
    ''' Parks every slot from 0 to ch_Jiki1_1_Shot1_1_MAX at -5550, -5550, far off the canvas, and
    ''' marks it inactive. It zeroes the slot's speed, angle and turn timer and clears its flag
    ''' against every enemy index up to ch_Teki1_1_MAX.
    ''' </summary>
    Private Sub InitJiki1_1Shot1_1()
        Dim m_Suu As Integer
        For m_Suu = 0 To ch_Jiki1_1_Shot1_1_MAX
            Dim si As Integer
            ch_Jiki1_1_Shot1_1_Px(m_Suu) = -5550
            ch_Jiki1_1_Shot1_1_Py(m_Suu) = -5550
            ch_Jiki1_1_Shot1_1_Dx(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Dy(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Ant(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
            For si = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(m_Suu, si) = 0
            Next
        Next
        ' Zeroing the fire flag and the volley counter means SetJiki1_1Shot1_1_J1 does nothing
        ' until the flag is set to 1 again.
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0
    End Sub

    ''' <summary>
    ''' Launches slot m_Suu only if the slot is inactive, m_Back_No is 0 to 7 and m_GameTime is
    ''' -1199 to 8000. A busy slot is left untouched, so a volley never restarts a shot in flight.
    ''' The shot starts at Px + 128, Py + 30, which is 8 pixels past the right edge of the 120 by 60
    ''' ship and halfway down it.
    ''' </summary>
    Private Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)
        '*********************** j1
        If m_Jiki_No = 1 Then
            If m_Back_No >= 0 And m_Back_No <= 7 Then
                If m_GameTime >= -1199 And m_GameTime <= 8000 Then
                    If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
                        ' Ship 1 starts at angle 0, but MoveJiki1_1Shot1_1 overwrites the angle
                        ' with its fixed lane value on each move.
                        ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                        ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                        ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                        ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                    End If
                End If
            End If
        End If
        '*********************** j2
        If m_Jiki_No = 2 Then
            If m_Back_No >= 0 And m_Back_No <= 7 Then
                If m_GameTime >= -1199 And m_GameTime <= 8000 Then
                    If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
                        ' Ship 2: slots 0 to 149 start at 0 and get a fixed angle while moving.
                        ' Slots 150 and above start at pi, pointing left, so the turn added in
                        ' MoveJiki1_1Shot1_1 swings them round to face right.
                        If m_Suu >= 0 And m_Suu <= 149 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                        End If
                        If m_Suu >= 150 And m_Suu <= 199 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 200 And m_Suu <= 249 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 250 And m_Suu <= 299 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                        ' Drt is zeroed on launch so a turning pattern begins its fast turn from
                        ' count 1 on the first move.
                        ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                    End If
                End If
            End If
        End If
        '*********************** j3
        If m_Jiki_No = 3 Then
            If m_Back_No >= 0 And m_Back_No <= 7 Then
                If m_GameTime >= -1199 And m_GameTime <= 8000 Then
                    If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
                        ' Ship 3: only slots 0 to 49 start straight ahead. Every other group
                        ' starts at pi and turns 180 degrees over the first 5, 10 or 15 moves.
                        If m_Suu >= 0 And m_Suu <= 49 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0
                        End If
                        If m_Suu >= 50 And m_Suu <= 99 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 100 And m_Suu <= 149 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 150 And m_Suu <= 199 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 200 And m_Suu <= 249 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 250 And m_Suu <= 299 Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
                            ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
                            ch_Jiki1_1_Shot1_1_Dr(m_Suu) = Math.PI
                        End If
                        ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
                        ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
                        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fires column si of all seven slot groups (si, 50 + si, up to 300 + si) when the volley
    ''' counter equals 2 * si. With the counter at 10, si 5 matches and slots 5, 55, 105, 155, 205,
    ''' 255 and 305 are launched.
    ''' </summary>
    Private Sub Set_Ptn_Jiki1_1Shot1_1_J1(ByVal si As Integer)
        If ch_Jiki1_1_Shot1_1_Py_St = 2 * si Then
            PutJiki1_1Shot1_1(0 + si) : PutJiki1_1Shot1_1(50 + si) : PutJiki1_1Shot1_1(100 + si) : PutJiki1_1Shot1_1(150 + si) : PutJiki1_1Shot1_1(200 + si) : PutJiki1_1Shot1_1(250 + si) : PutJiki1_1Shot1_1(300 + si)
        End If
    End Sub

    Private Sub SetJiki1_1Shot1_1_J1()
        Dim m_Suu As Integer
        ' Each call steps the volley counter, then lets every si test it. Only the si equal to
        ' half of an even counter matches, so one volley fires every second call.
        If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
            If m_Jiki_No = 1 Or m_Jiki_No = 2 Or m_Jiki_No = 3 Then
                ch_Jiki1_1_Shot1_1_Py_St += 1
                If m_Back_No >= 0 And m_Back_No <= 7 Then
                    For m_Suu = 0 To ch_Jiki1_1_Shot1_1_MAX
                        Set_Ptn_Jiki1_1Shot1_1_J1(m_Suu)
                    Next
                    ' The wrap comes after the loop, so si 49 still fires at 98. Because the
                    ' counter is stepped before it is tested, the next even values after the wrap
                    ' are 2, 4 and onward.
                    If ch_Jiki1_1_Shot1_1_Py_St >= 98 Then
                        ch_Jiki1_1_Shot1_1_Py_St = 0
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub MovePtnJiki1_1Shot1_1_Scr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        ' Speed goes to both axes, and the cosine and sine of Dr in MoveJiki1_1Shot1_1 split it
        ' into a direction. A value of 32 moves the shot 32 pixels per call along its angle.
        ch_Jiki1_1_Shot1_1_Dx(Jst001) = Suuji1
        ch_Jiki1_1_Shot1_1_Dy(Jst001) = Suuji1
    End Sub

    Private Sub MovePtnJiki1_1Shot1_1_Dr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        ' Sets a fixed angle, converting degrees to radians. 356 gives about 6.21 radians, the
        ' same as -4 degrees, which is a slight climb because screen y grows downward.
        ch_Jiki1_1_Shot1_1_Dr(Jst001) = Suuji1 * Math.PI / 180
    End Sub

    ''' <summary>
    ''' Turns by Suuji1 * 9 degrees per call for Drt counts 1 to 10, so Suuji1 of 2 turns 18 degrees
    ''' ten times, 180 in all, taking a shot from pi to facing right. It then drifts Suuji1 * 0.5
    ''' degrees per call up to count 200. At 201, Drt goes to 0, and since it is stepped before the
    ''' next call, the fast turn starts again.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 10 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 9) * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 11 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 0.5) * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
        End If
    End Sub

    ''' <summary>
    ''' Works like Dr2_1 but turns more slowly for longer: Suuji1 * 6 degrees for counts 1 to 15, so
    ''' 2 gives 12 * 15 = 180 degrees.
    ''' </summary>
    Private Sub MovePtnJiki1_1Shot1_1_Dr2_2(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 15 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 6) * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 16 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 0.5) * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
        End If
    End Sub

    Private Sub MovePtnJiki1_1Shot1_1_Dr3_1(ByVal Jst001 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Double, ByVal Hasuu1 As Integer)
        ' The fast turn lasts 5 + Hasuu1 frames at KakuDo1 degrees each. The callers keep the
        ' total at 180 degrees: 5 * 36, 10 * 18 and 15 * 12. The
        ' drift that follows, KakuDo2, may be fractional, so it is a Double.
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 5 + Hasuu1 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) = ch_Jiki1_1_Shot1_1_Dr(Jst001) + KakuDo1 * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 6 + Hasuu1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
            ch_Jiki1_1_Shot1_1_Dr(Jst001) = ch_Jiki1_1_Shot1_1_Dr(Jst001) + KakuDo2 * Math.PI / 180
        End If
        If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
            ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
        End If
    End Sub

    ''' <summary>
    ''' Patterns apply only while ch_Jiki1_1_Shot1_1_No is 0 to 11. Outside that range an active
    ''' slot keeps its last speed and angle but still moves and is still tested.
    ''' </summary>
    Private Sub MoveJiki1_1Shot1_1()
        Dim m_Suu As Integer
        Dim si As Integer
        For m_Suu = 0 To ch_Jiki1_1_Shot1_1_MAX
            If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1 Then
                If m_Jiki_No = 1 Then
                    If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                        ' Ship 1 spreads seven fixed lanes at 32 pixels per call: 0 degrees, then
                        ' pairs 4, 10 and 20 degrees below and above it (356, 350 and 340 are -4,
                        ' -10 and -20).
                        MovePtnJiki1_1Shot1_1_Scr1_1(m_Suu, 32)
                        If m_Suu >= 0 And m_Suu <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 0)
                        If m_Suu >= 50 And m_Suu <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 356)
                        If m_Suu >= 100 And m_Suu <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 4)
                        If m_Suu >= 150 And m_Suu <= 199 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 350)
                        If m_Suu >= 200 And m_Suu <= 249 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 10)
                        If m_Suu >= 250 And m_Suu <= 299 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 340)
                        If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 20)
                    End If
                End If
                If m_Jiki_No = 2 Then
                    If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                        ' Ship 2 has three fixed lanes at 0 and ±5 degrees and four turning
                        ' groups: Dr2_1 and Dr2_2, each with +2 and -2. Drt is stepped before each
                        ' call, so the first move of a new shot already uses count 1.
                        MovePtnJiki1_1Shot1_1_Scr1_1(m_Suu, 34)
                        If m_Suu >= 0 And m_Suu <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 0)
                        If m_Suu >= 50 And m_Suu <= 99 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 355)
                        If m_Suu >= 100 And m_Suu <= 149 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 5)
                        If m_Suu >= 150 And m_Suu <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(m_Suu, 2)
                        End If
                        If m_Suu >= 200 And m_Suu <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_1(m_Suu, -2)
                        End If
                        If m_Suu >= 250 And m_Suu <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_2(m_Suu, 2)
                        End If
                        If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr2_2(m_Suu, -2)
                        End If
                    End If
                End If
                If m_Jiki_No = 3 Then
                    If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                        ' Ship 3 keeps slots 0 to 49 straight and turns the other six groups in
                        ' mirrored pairs through Dr3_1. The shorter fast turns pair with the
                        ' smaller later drift: 5 moves with 0.6, 10 with 1.2 and 15 with 1.8
                        ' degrees.
                        MovePtnJiki1_1Shot1_1_Scr1_1(m_Suu, 34)
                        If m_Suu >= 0 And m_Suu <= 49 Then MovePtnJiki1_1Shot1_1_Dr1_1(m_Suu, 0)
                        If m_Suu >= 50 And m_Suu <= 99 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, 12 * 3, 0.6, 0)
                        End If
                        If m_Suu >= 100 And m_Suu <= 149 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, -(12 * 3), -0.6, 0)
                        End If
                        If m_Suu >= 150 And m_Suu <= 199 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, 12 * 1.5, 1.2, 5)
                        End If
                        If m_Suu >= 200 And m_Suu <= 249 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, -(12 * 1.5), -1.2, 5)
                        End If
                        If m_Suu >= 250 And m_Suu <= 299 Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, 12 * 1, 1.8, 10)
                        End If
                        If m_Suu >= 300 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
                            ch_Jiki1_1_Shot1_1_Drt(m_Suu) += 1
                            MovePtnJiki1_1Shot1_1_Dr3_1(m_Suu, -(12 * 1), -1.8, 10)
                        End If
                    End If
                End If

                ' Px and Py move by speed times the cosine and sine of Dr. At angle 0 and speed
                ' 34, only x changes, by 34 pixels.
                ch_Jiki1_1_Shot1_1_Px(m_Suu) += ch_Jiki1_1_Shot1_1_Dx(m_Suu) * Math.Cos(ch_Jiki1_1_Shot1_1_Dr(m_Suu))
                ch_Jiki1_1_Shot1_1_Py(m_Suu) += ch_Jiki1_1_Shot1_1_Dy(m_Suu) * Math.Sin(ch_Jiki1_1_Shot1_1_Dr(m_Suu))

                ' A slot whose x reaches 1288, or whose y reaches -120 or 800, is parked at -5550
                ' and freed so PutJiki1_1Shot1_1 can launch it again. The only x bound is on the
                ' right.
                If ch_Jiki1_1_Shot1_1_Px(m_Suu) >= 1288 Or ch_Jiki1_1_Shot1_1_Py(m_Suu) <= -120 Or ch_Jiki1_1_Shot1_1_Py(m_Suu) >= 800 Then
                    ch_Jiki1_1_Shot1_1_Px(m_Suu) = -5550
                    ch_Jiki1_1_Shot1_1_Py(m_Suu) = -5550
                    ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0
                End If

                For si = 0 To ch_Teki1_1_MAX
                    ' The hit box reaches 90 pixels right of the shot's x and 10 pixels left of
                    ' the enemy's x, and only enemies at x 1310 or less count. Every enemy is
                    ' tested even after the shot is cleared, so one shot can score on several
                    ' overlapping enemies in one frame.
                    If ch_Teki1_1_Px(si) <= 1310 And
                 ch_Jiki1_1_Shot1_1_Px(m_Suu) + 90 >= ch_Teki1_1_Px(si) - 10 And
                 ch_Jiki1_1_Shot1_1_Px(m_Suu) <= ch_Teki1_1_Px(si) + 30 And
                 ch_Jiki1_1_Shot1_1_Py(m_Suu) + 30 >= ch_Teki1_1_Py(si) And
                 ch_Jiki1_1_Shot1_1_Py(m_Suu) <= ch_Teki1_1_Py(si) + 30 Then
                        '                 中心座標による当たり判定　比較
                        m_Score += 2
                        ' Trace: a shot at 1000, 300 against an enemy at 1080, 310 passes 1090 >=
                        ' 1070, 1000 <= 1110, 330 >= 310 and 300 <= 340, so it scores. Enemy
                        ' indexes 0 to 49, 53 and 57 to 245 get ch_Teki1_1_BonBon set on every
                        ' hit, 54 only from m_GameTime 4500, and index ch_Teki1_1_MAX only from
                        ' 3100. The si = 55 test sets nothing.
                        If si >= 0 And si <= 12 Then ch_Teki1_1_BonBon(si) = 1
                        If si >= 13 And si <= 29 Then ch_Teki1_1_BonBon(si) = 1
                        If si >= 30 And si <= 49 Then ch_Teki1_1_BonBon(si) = 1
                        If si = 53 Then ch_Teki1_1_BonBon(si) = 1
                        If si = 54 And m_GameTime >= 4500 Then ch_Teki1_1_BonBon(si) = 1
                        If si = 55 And m_GameTime >= 4600 Then  '敵55は再使用できません。
                        End If
                        If si = ch_Teki1_1_MAX And m_GameTime >= 3100 Then ch_Teki1_1_BonBon(si) = 1      'ボーナスで敵56を実装
                        If si >= 57 And si <= 245 Then  '敵57～敵245は再使用できません。
                            ch_Teki1_1_BonBon(si) = 1  '敵56以上を破壊した時、敵にボーナスは与えられません。
                        End If
                        ' A hit frees the slot, so later frames skip it, and sets its flag for
                        ' this enemy. The shot's position stays until a relaunch overwrites it.
                        ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0
                        ch_Jiki1_1_Shot1_1_Stb(m_Suu, si) = 1
                    End If
                    ' The second box is narrower on the left: the shot's x may be at most 40
                    ' pixels left of the enemy instead of 100. It only sets the slot-enemy flag,
                    ' without scoring or freeing the slot, so it also catches overlaps after the
                    ' slot was freed above.
                    If ch_Teki1_1_Px(si) <= 1310 And
                 ch_Jiki1_1_Shot1_1_Px(m_Suu) + 30 >= ch_Teki1_1_Px(si) - 10 And
                 ch_Jiki1_1_Shot1_1_Px(m_Suu) <= ch_Teki1_1_Px(si) + 30 And
                 ch_Jiki1_1_Shot1_1_Py(m_Suu) + 30 >= ch_Teki1_1_Py(si) And
                 ch_Jiki1_1_Shot1_1_Py(m_Suu) <= ch_Teki1_1_Py(si) + 30 Then
                        ch_Jiki1_1_Shot1_1_Stb(m_Suu, si) = 1       'マルチヒットさせない
                    End If
                Next
            End If
        Next
    End Sub

End Class
