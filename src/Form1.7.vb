' Draws the layered scenery for one stage family and updates the player ship and its option
' satellites once per frame. Both methods key off the shared frame counter m_GameTime and the
' stage selector m_Back_No. DisplayBack0_0_0 picks a base image and up to six overlay layers, and
' lower layers are drawn first so later ones cover them. InitJiki1_1 seeds every ch_Jiki1_1_*
' field. MoveJiki1_1 then runs a scripted timeline on those same fields: scripted entry runs, then
' key-driven movement, then an accelerating exit, with barrier, attack-pattern and bomb counters
' ticking alongside.
Option Explicit On

Imports System.Runtime.InteropServices.Marshal
Imports System.Environment
Imports System.Drawing.Drawing2D
Imports System.Media
Imports System.Math 'VB2005で追加

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " 一般領域 "

#Region "定数の定義"



#End Region


#Region "変数の定義"


    '自機の移動量

    '自機攻撃パターン番号

    '自機のバリア

    '自機のボム

    '自機のアイテム

    '自機のメガボム

    '自機の作動


#End Region

#Region "Windows フォーム デザイナで生成されたコード "

#End Region

#End Region

#Region "一般SUB"

    '背景２－０－０をウゥーッ！と回転する速度をつけて表示する(1-1)
    Private Sub DisplayBack2_0_0_Wu01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        ' A new Graphics is opened on the canvas for each call and disposed by Using when the
        ' block ends; the canvas bitmap itself belongs to the caller.
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            ' The source rectangle and destination size are both 182x236 pixels, so the image is
            ' copied unscaled; position comes from ch_Back3_0_0_Wdu00_Px/Py, so the layer moves
            ' with whatever updates those fields.
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            ' Further copies go 640 pixels apart horizontally, so one scroll offset places a
            ' repeating row of the same image.
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 640, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            ' The third copy is offset by B1280 rather than a literal, so changing that field
            ' shifts only this copy.
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + B1280, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 1920, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        End Using

    End Sub

    '背景０－０－０を表示する(1-1)
    Private Sub DisplayBack0_0_0(ByVal CanvasWork As Bitmap)
        ' Nothing is drawn before frame -401, which is the same frame MoveJiki1_1 uses to start
        ' its scripted entry.
        If m_GameTime < -401 Then Exit Sub
        '背景表示
        If (m_Back_No >= 1 And m_Back_No <= 3) Then DisplayOkunoBack0_0_0_Ptn1_1_1(CanvasWork, PicBack0_0_0.Image)

        ' Stages 4 to 6 and stage 7 share one drawing routine and differ only in the base image
        ' passed to it; stage 0 and stages above 7 get no base layer here.
        If (m_Back_No >= 4 And m_Back_No <= 6) Then DisplayBack4_0_0_O_B00(CanvasWork, PicBack4_0_0_O_B00.Image)
        If (m_Back_No = 7) Then DisplayBack4_0_0_O_B00(CanvasWork, PicBack4_0_0_O_B01.Image)

        ' Layers are drawn in a fixed order (Wd00, Bou01, Wu00, Wd01, Bou02, Wu01), and later
        ' layers overdraw earlier ones. For example, m_Back_No = 3 draws the base, Wd00, Wu00,
        ' Wd01 and Wu01 but neither Bou layer, while 7 draws all six.
        If (m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Wd00_Ptn1_1_1(CanvasWork, PicBack3_0_0_Wd00.Image)
        If (m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Bou01_Ptn1_1_1(CanvasWork, PicBack4_0_0_Bou01.Image)

        If (m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Wu00_Ptn1_1_1(CanvasWork, PicBack3_0_0_Wu00.Image)

        ' The second group of layers (Wd01/Bou02/Wu01) is selected by stages 2, 3, 5, 6 and 7, the
        ' mirror of the first group's 1, 3, 4, 6 and 7.
        If (m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Wd01_Ptn1_1_1(CanvasWork, PicBack3_0_0_Wd01.Image)
        If (m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Bou02_Ptn1_1_1(CanvasWork, PicBack4_0_0_Bou02.Image)
        If (m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) Then DisplayBack2_0_0_Wu01_Ptn1_1_1(CanvasWork, PicBack3_0_0_Wu01.Image)

    End Sub

    '自機の初期化を行う (1-1)
    Private Sub InitJiki1_1()
        ' Parks the ship far off the left edge with zero velocity. Unlike the timed resets in
        ' MoveJiki1_1, this also clears the second barrier counters and the Bmnt/Bmn pair.
        ch_Jiki1_1_Px = -800
        ch_Jiki1_1_Py = 330
        ch_Jiki1_1_Dx = 0
        ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0
        ch_Jiki1_1_Sx1_2 = 0
        ch_Jiki1_1_Sy1_1 = 0
        ch_Jiki1_1_Sy1_2 = 0
        ch_Jiki1_1_BkfCt1_1 = 0
        ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BkfCt1_2 = 0
        ch_Jiki1_1_BkfCnt1_2 = 0
        ch_Jiki1_1_BonBon = 0
        ch_Jiki1_1_BonBon_Cnt = 0
        ch_Jiki1_1_BonBon2 = 0
        ch_Jiki1_1_BonBon2_Cnt = 0
        ch_Jiki1_1_Acnt = 0
        ch_Jiki1_1_Acn = 0
        ch_Jiki1_1_Bmnt = 0
        ch_Jiki1_1_Bmn = 0
        ch_Jiki1_1_Active = 1
    End Sub

    '自機を動かす (1-1)
    Private Sub MoveJiki1_1()
        ' On stage 0, frame -400 puts the ship back at (-200,330) and clears its movement and
        ' counters. This reset does not touch the second barrier counters.
        If m_Back_No = 0 Then
            If m_GameTime = -400 Then
                ch_Jiki1_1_Px = -200
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0
                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0
                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Active = 1
            End If
        End If

        ' This reset to x=100 at frame 200 is overwritten later in the same call: while the ship
        ' is active on stages 1 to 10, the frame-200 checks further down set x to -800.
        If m_Back_No >= 1 Then
            If m_GameTime = 200 Then
                ch_Jiki1_1_Px = 100
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0
                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0
                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Active = 1
            End If
        End If



        ' Position, options, barriers and the attack pattern update only while active; a value of
        ' 2, set when the bomb sequence runs m_Jiki_Suu down to 0, still passes this test.
        If (ch_Jiki1_1_Active >= 1) Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                '作動開始
                If m_GameTime = -401 Then
                    ch_Jiki1_1_Px = -200
                    ch_Jiki1_1_Py = 330
                    ch_Jiki1_1_Dx = 10
                End If

                '第一スクロール−Ｒ
                If m_GameTime >= -401 And m_GameTime <= -300 Then
                    ch_Jiki1_1_Dx = 10
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If


                '第二スクロール−Ｄ
                '第二スクロール−Ｒ
                If m_GameTime >= 60 And m_GameTime <= 200 - 1 Then
                    ch_Jiki1_1_Dx = +12
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy

                End If


                '最終スクロール
                '第二スクロール−Ｊ
                If m_GameTime = 200 Then
                    ' The run ends by jumping back to x=-800 and y=330 ready for the next entry
                    ' glide.
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If

            End If

            ' The second half of the Or is contained in the first, so this block runs for stages 1
            ' to 10.
            If m_Back_No >= 1 And m_Back_No <= 10 Or m_Back_No >= 1 And m_Back_No <= 7 Then

                If m_GameTime = 200 Then
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If


                ' Frames 201 to 260 force Dx to 15. It is applied later in the same call by the
                ' movement step, so 60 frames carry x from -800 to 100, unless Keys_Down_Set
                ' changes Dx first.
                If m_GameTime >= 200 + 1 And m_GameTime <= 260 Then
                    If m_Back_No >= 1 And m_Back_No <= 10 Or m_Back_No >= 1 And m_Back_No <= 7 Then

                        ch_Jiki1_1_Dx = 15
                    End If
                End If

                ' Frame 261 stops the glide. The left clamp becomes active on this same frame.
                If m_GameTime = 260 + 1 Then
                    ch_Jiki1_1_Dx = 0
                End If


            End If

            ' This reduces to stages 1 to 7. The options are placed relative to the ship's
            ' position after this frame's scripted move. m_Jiki_No = 2 uses option slots 0 and 1;
            ' m_Jiki_No = 3 also uses slots 2 and 3.
            If m_Back_No >= 1 And m_Back_No <= 6 Or m_Back_No >= 1 And m_Back_No <= 7 Then
                '僚機のパターン１を計算する
                If m_GameTime >= -401 And m_GameTime <= 6800 Then
                    If m_Jiki_No = 2 Then

                        ' Until frame 300, both options sit stacked at (+30,+15) from the ship.
                        If m_GameTime >= -401 And m_GameTime <= 300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                        End If

                        ' Over frames 301 to 400 the options separate by 1 pixel per frame, slot 0
                        ' upward and slot 1 downward, reaching 99 pixels apart from centre at
                        ' frame 400.
                        If m_GameTime >= 301 And m_GameTime <= 400 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + (m_GameTime - 301)
                        End If

                        If m_GameTime >= 401 And m_GameTime <= 500 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100
                        End If

                        ' Each option circles its ±100 anchor with radius 16. The angle advances 3
                        ' degrees per frame (2*PI/360 converts to radians), and slot 1 turns the
                        ' opposite way, so one full turn takes 120 frames.
                        If m_GameTime >= 501 And m_GameTime <= 5200 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30 + (16) * Cos(3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100 + (16) * Sin(3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30 + (16) * Cos(-3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100 + (16) * Sin(-3 * (m_GameTime - 501) * 2 * PI / 360)
                        End If

                        ' The angle is frozen at its frame-5201 value: 3*4700 = 14100 degrees,
                        ' which is 60 degrees, giving an offset of (5, 8.66) at radius 10. The
                        ' vertical gap closes by 1 pixel per frame, so slot 0 sits at -1 rather
                        ' than -100 by frame 5300.
                        If m_GameTime >= 5201 And m_GameTime <= 5300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30 + (10) * Cos(3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100 + (m_GameTime - 5201) + (10) * Sin(3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30 + (10) * Cos(-3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100 - (m_GameTime - 5201) + (10) * Sin(-3 * (5201 - 501) * 2 * PI / 360)
                        End If

                        ' From frame 5301 the options snap back to the stacked parking offset for
                        ' the rest of the stage.
                        If m_GameTime >= 5301 And m_GameTime <= 6800 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                        End If
                    End If

                    ' Four options: slots 2 and 3 sit at x+0 and move twice as far and twice as
                    ' fast as slots 0 and 1 in each phase.
                    If m_Jiki_No = 3 Then

                        'ラウンド
                        If m_GameTime >= -401 And m_GameTime <= 300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15
                        End If

                        If m_GameTime >= 301 And m_GameTime <= 400 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ' Slots 2 and 3 spread 2 pixels per frame, reaching ±198 at frame 400
                            ' and holding at ±200 from frame 401.
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 2 * (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 2 * (m_GameTime - 301)
                        End If

                        If m_GameTime >= 401 And m_GameTime <= 500 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 200
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 200
                        End If


                        If m_GameTime >= 501 And m_GameTime <= 5200 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30 + (16) * Cos(3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100 + (16) * Sin(3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30 + (16) * Cos(-3 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100 + (16) * Sin(-3 * (m_GameTime - 501) * 2 * PI / 360)
                            ' The outer pair turns 6 degrees per frame, so one full circle takes
                            ' 60 frames, half the inner pair's period.
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0 + (16) * Cos(6 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 200 + (16) * Sin(6 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0 + (16) * Cos(-6 * (m_GameTime - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 200 + (16) * Sin(-6 * (m_GameTime - 501) * 2 * PI / 360)
                        End If

                        If m_GameTime >= 5201 And m_GameTime <= 5300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30 + (10) * Cos(3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100 + (m_GameTime - 5201) + (10) * Sin(3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30 + (10) * Cos(-3 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100 - (m_GameTime - 5201) + (10) * Sin(-3 * (5201 - 501) * 2 * PI / 360)
                            ' For the outer pair, x keeps rotating with (m_GameTime-5201) while y
                            ' uses the frozen angle 6*4700 = 28200 degrees, which is 120 degrees.
                            ' The gap closes 2 pixels per frame, from -200 to -2 at frame 5300.
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0 + (10) * Cos(6 * (m_GameTime - 5201) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 200 + 2 * (m_GameTime - 5201) + (10) * Sin(6 * (5201 - 501) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0 + (10) * Cos(-6 * (m_GameTime - 5201) * 2 * PI / 360)
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 200 - 2 * (m_GameTime - 5201) + (10) * Sin(-6 * (5201 - 501) * 2 * PI / 360)
                        End If

                        If m_GameTime >= 5301 And m_GameTime <= 6800 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15

                        End If
                    End If

                End If
            End If

            '第一面はムーブを消す
            If m_Back_No >= 7 And m_Back_No <= 10 Then
                '僚機のパターン１を計算する
                If m_GameTime >= -401 And m_GameTime <= 6800 Then
                    ' On stage 7 this block runs after the pattern above and overwrites it, so
                    ' stage 7 options stay at fixed offsets (+61,+16) or (+61,+8), with no spread
                    ' or orbit.
                    If m_Jiki_No = 2 Then
                        ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 16
                        ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 16
                    End If


                    If m_Jiki_No = 3 Then

                        ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 8

                    End If
                End If
            End If


            ' Between the two key routines the current Dx/Dy is added to the position, so any
            ' change Keys_Down_Set makes to the velocity takes effect this frame.
            If m_GameTime >= 200 + 1 And m_GameTime <= 8000 Then
                Keys_Down_Set()
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                Keys_Up_Set()
            End If

            ' The exit run adds a growing bonus of (m_GameTime-8001) to each step. After n frames
            ' the extra distance is n(n-1)/2, so by frame 8010 the ship has gained 45 pixels
            ' beyond Dx.
            If m_GameTime >= 8001 And m_GameTime <= 8600 Then
                ch_Jiki1_1_Px += (ch_Jiki1_1_Dx + (m_GameTime - 8001))
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If

            ' The left clamp holds from frame 261 onward. Earlier frames stay unclamped so the
            ' ship can enter from negative x.
            If m_GameTime >= 260 + 1 Then
                If ch_Jiki1_1_Px <= 0 Then ch_Jiki1_1_Px = 0
            End If

            ' The right clamp covers only frames 201 to 8000, so the exit run can carry x past
            ' 800.
            If m_GameTime >= 200 + 1 And m_GameTime <= 8000 Then
                If ch_Jiki1_1_Px >= 800 Then ch_Jiki1_1_Px = 800
            End If

            ' Vertical limits apply on every active frame, keeping y between 0 and 670.
            If ch_Jiki1_1_Py <= 0 Then ch_Jiki1_1_Py = 0
            If ch_Jiki1_1_Py >= 670 Then ch_Jiki1_1_Py = 670


            '自機のバリヤー（ノーマル）
            If m_Back_No >= 0 And m_Back_No <= 7 Then
                ' The counter cycles 1..20 and resets on reaching 20. BkfCnt1_1 rises for 10
                ' frames and falls for 10, a triangle wave from 0 to 10 and back with a 20-frame
                ' period.
                If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                    ch_Jiki1_1_BkfCt1_1 += 1
                End If
                If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then ch_Jiki1_1_BkfCnt1_1 += 1
                If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then ch_Jiki1_1_BkfCnt1_1 -= 1

                If ch_Jiki1_1_BkfCt1_1 >= 20 Then ch_Jiki1_1_BkfCt1_1 = 0
            End If

            '自機のバリヤー（強化）
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' An 80-frame cycle in four 20-frame quarters (+1, -1, -1, +1), so BkfCnt1_2
                ' swings from 0 up to 20, down to -20, and back to 0.
                If ch_Jiki1_1_BkfCt1_2 >= 0 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                    ch_Jiki1_1_BkfCt1_2 += 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 1 And ch_Jiki1_1_BkfCt1_2 <= 20 Then ch_Jiki1_1_BkfCnt1_2 += 1
                If ch_Jiki1_1_BkfCt1_2 >= 21 And ch_Jiki1_1_BkfCt1_2 <= 40 Then ch_Jiki1_1_BkfCnt1_2 -= 1
                If ch_Jiki1_1_BkfCt1_2 >= 41 And ch_Jiki1_1_BkfCt1_2 <= 60 Then ch_Jiki1_1_BkfCnt1_2 -= 1
                If ch_Jiki1_1_BkfCt1_2 >= 61 And ch_Jiki1_1_BkfCt1_2 <= 80 Then ch_Jiki1_1_BkfCnt1_2 += 1

                If ch_Jiki1_1_BkfCt1_2 >= 80 Then ch_Jiki1_1_BkfCt1_2 = 0
            End If


            ''自機の移動に合わせ、攻撃パターン番号を変える
            If m_Back_No >= 0 And m_Back_No <= 7 Then
                ' Any Tenmetu value other than 0 or 1 leaves both counters unchanged.
                If Tenmetu = 0 Then
                    ch_Jiki1_1_Acn = 0
                    ch_Jiki1_1_Acnt = 0
                End If


                ' Traced from 0: Acnt and Acn both count 1 to 9. On the next frame Acnt reaches
                ' 10, Acn is not incremented, and both reset, so Acn repeats 1..9,0 every 10
                ' frames.
                If Tenmetu = 1 Then
                    If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 10 Then ch_Jiki1_1_Acnt += 1
                    If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 9 Then ch_Jiki1_1_Acn += 1
                    If ch_Jiki1_1_Acnt >= 10 Then
                        ch_Jiki1_1_Acn = 0
                        ch_Jiki1_1_Acnt = 0
                    End If
                End If
            End If

        End If

        '自機のボム
        If m_Muteki_On = 0 Then
            ' This runs regardless of the active flag, but only while m_Muteki_On is 0. A nonzero
            ' BonBon starts an 80-frame sequence driven by BonBon_Cnt.
            If ch_Jiki1_1_BonBon > 0 Then
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 80 Then ch_Jiki1_1_BonBon_Cnt += 1
                ' On frame 21 of the sequence m_Jiki_Suu is decremented. If it lands on 0 the
                ' sequence is cleared right away and Active becomes 2, so the 80-frame branch
                ' below never runs and m_Bladesuu is not incremented.
                If ch_Jiki1_1_BonBon_Cnt = 1 * 21 Then
                    m_Jiki_Suu -= 1
                    If m_Jiki_Suu = 0 Then
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0

                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0
                    End If
                End If
                ' At count 80 the sequence ends: both bomb fields clear and m_Bladesuu goes up by
                ' one, so each completed sequence adds exactly one.
                If ch_Jiki1_1_BonBon_Cnt >= 80 Then
                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0

                    m_Bladesuu += 1
                End If
            End If
        End If

    End Sub


#End Region

End Class
