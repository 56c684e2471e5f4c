' Scrolls and draws the game's layered backgrounds, a set of building and cloud strips that move
' left at speeds that grow with m_GameTime. The Init methods zero each layer's position and
' velocity, and the Move methods advance them once per call according to m_GameTime and m_Back_No.
' The Display methods read position fields and paint an image onto a Bitmap the caller passes in,
' disposing only the Graphics they create. Every moving layer jumps back to 0 after travelling
' B1280 pixels, and the strip drawing puts a second copy B1280 to the right so the loop is
' seamless. Init must run before the first Move, and Move before Display, for the drawn positions
' to be current.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '作業用（黒命令はビットマップなどを作る命令）

    '背景3(ビル)


#Region "Back4_0_0_Bou01 フル2048後ろのビル黒画面あり"

    ''' <summary>
    ''' Stamps the same 182x236 region from the top-left of Img eight times in one row at Py-81,
    ''' starting at Px+70 with each copy 320 pixels further right (offsets 0, 320 … 2240). The fifth
    ''' copy uses B1280 where the others use literals.
    ''' </summary>
    Private Sub DisplayJS_Back3_0_0_Wu01_Ptn1_1_1(CanvasWork As Bitmap, Img As Image)
        Dim gra = Graphics.FromImage(CanvasWork)

        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 320, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 640, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 960, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + B1280, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 1600, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 1920, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 70 + 2240, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        gra.Dispose()

    End Sub

    ''' <summary>
    ''' Draws only while m_GameTime is between -1200 and -800 inclusive and m_Back_No is 0, and
    ''' otherwise leaves the canvas untouched. The four layers are painted in call order, so each
    ''' later one covers the earlier ones where they overlap.
    ''' </summary>
    Private Sub DisplayJS_Back0_0_0(ByVal CanvasWork As Bitmap)

        If m_GameTime >= -1200 And m_GameTime <= -800 Then
            If m_Back_No = 0 Then
                DisplayOkunoJS_Back0_0_0_Ptn1_1_1(CanvasWork, Me.PicBack0_0_0.Image)
                DisplayJS_Back3_0_0_Wd01_Ptn1_1_1(CanvasWork, Me.PicBack3_0_0_Wd01.Image)
                DisplayJS_Back3_0_0_Bou02_Ptn1_1_1(CanvasWork, Me.PicBack4_0_0_Bou02.Image)
                DisplayJS_Back3_0_0_Wu01_Ptn1_1_1(CanvasWork, Me.PicBack3_0_0_Wu01.Image)
            End If
        End If
    End Sub
#End Region


#Region "背景4エラー雲"
    ''' <summary>
    ''' Zeros every strip from index 0 through ch_Back4_0_0_O_B00_MAX inclusive, so all four arrays
    ''' need at least MAX+1 elements.
    ''' </summary>
    Private Sub InitBack4_0_0_O_B00()
        Dim i As Integer

        For i = 0 To ch_Back4_0_0_O_B00_MAX
            ch_Back4_0_0_O_B00_Px(i) = 0
            ch_Back4_0_0_O_B00_Py(i) = 0
            ch_Back4_0_0_O_B00_Dx(i) = 0
            ch_Back4_0_0_O_B00_Dy(i) = 0

        Next

    End Sub

    ''' <summary>
    ''' Gives each strip its own leftward speed and row, which only applies to back numbers 4 to 7.
    ''' </summary>
    Private Sub MoveBack4_0_0_O_B00()
        Dim i As Integer

        'エラー雲
        If m_Back_No >= 4 And m_Back_No <= 7 Then
            For i = 0 To ch_Back4_0_0_O_B00_MAX
                ' The added speed steps from 7 at index 0 down to 1 at index 6 and back up. The
                ' MAX line runs last, so index MAX gets 7 even if it matches an earlier number.
                ' For example, at m_GameTime 1000 the base is 1+5=6, so index 0 moves -13 and
                ' index 6 moves -7 pixels per call.
                If i = 0 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 7)
                If i = 1 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 6)
                If i = 2 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 5)
                If i = 3 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 4)
                If i = 4 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 3)
                If i = 5 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 2)
                If i = 6 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 1)
                If i = 7 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 2)
                If i = 8 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 3)
                If i = 9 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 4)
                If i = 10 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 5)
                If i = 11 Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 6)
                If i = ch_Back4_0_0_O_B00_MAX Then ch_Back4_0_0_O_B00_Dx(i) = -(1 + 0.005 * m_GameTime + 7)

                ' Rows are 60 pixels apart (index 3 sits at y 180), which matches the 60-pixel
                ' strip height that DisplayBack4_0_0_O_B00 draws.
                If m_Back_No >= 4 And m_Back_No <= 7 Then ch_Back4_0_0_O_B00_Dy(i) = i * 60
                If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back4_0_0_O_B00_Dy(i) = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)
                ' Strips move only while m_GameTime is 201 to 20000. Px accumulates Dx, but Py is
                ' assigned outright, so the vertical position never drifts.
                If m_GameTime >= 201 And m_GameTime <= 20000 Then
                    ch_Back4_0_0_O_B00_Px(i) += ch_Back4_0_0_O_B00_Dx(i)
                    ch_Back4_0_0_O_B00_Py(i) = ch_Back4_0_0_O_B00_Dy(i)
                End If
                ' After one full B1280 of travel the strip jumps back to 0. Because the display
                ' draws a second copy B1280 to the right, the picture looks the same before and
                ' after the jump.
                If ch_Back4_0_0_O_B00_Px(i) <= -B1280 Then
                    ch_Back4_0_0_O_B00_Px(i) = 0
                End If
            Next
        End If

    End Sub

    'バックのビル
    Private Sub DisplayBack4_0_0_O_B00(CanvasWork As Bitmap, Img As Image)
        ' Draws each strip twice, at Px and at Px+B1280, each time copying a B1280x60 region from
        ' the top-left of Img. The second copy fills the gap that opens as Px goes negative.
        Dim gra = Graphics.FromImage(CanvasWork)
        '1280*60
        Dim i As Integer

        For i = 0 To ch_Back4_0_0_O_B00_MAX
            gra.DrawImage(Img, New Rectangle(New Point(ch_Back4_0_0_O_B00_Px(i), ch_Back4_0_0_O_B00_Py(i)), New Size(B1280, 60)), New Rectangle(New Point(0, 0), New Size(B1280, 60)), GraphicsUnit.Pixel)
            gra.DrawImage(Img, New Rectangle(New Point(ch_Back4_0_0_O_B00_Px(i) + B1280, ch_Back4_0_0_O_B00_Py(i)), New Size(B1280, 60)), New Rectangle(New Point(0, 0), New Size(B1280, 60)), GraphicsUnit.Pixel)
        Next
        gra.Dispose()

    End Sub

#End Region


    ''' <summary>
    ''' Zeros position and velocity for layers 0, 2, 3, 4 and 6 plus layer 6's Mct/Mc counters, so
    ''' MoveBack0_0_0 starts every layer at the origin.
    ''' </summary>
    Private Sub InitBack0_0_0()

        ch_Back0_0_0_Px = 0
        ch_Back0_0_0_Py = 0
        ch_Back0_0_0_Dx = 0
        ch_Back0_0_0_Dy = 0

        ch_Back2_0_0_Bou00_Px = 0
        ch_Back2_0_0_Bou00_Py = 0
        ch_Back2_0_0_Bou00_Dx = 0
        ch_Back2_0_0_Bou00_Dy = 0

        ch_Back3_0_0_Wdu00_Px = 0
        ch_Back3_0_0_Wdu00_Py = 0
        ch_Back3_0_0_Wdu00_Dx = 0
        ch_Back3_0_0_Wdu00_Dy = 0

        ch_Back4_0_0_Bou00_Px = 0
        ch_Back4_0_0_Bou00_Py = 0
        ch_Back4_0_0_Bou00_Dx = 0
        ch_Back4_0_0_Bou00_Dy = 0

        ch_Back6_0_0_Bou00_Px = 0
        ch_Back6_0_0_Bou00_Py = 0
        ch_Back6_0_0_Bou00_Dx = 0
        ch_Back6_0_0_Bou00_Dy = 0
        ch_Back6_0_0_Bou00_Mct = 0
        ch_Back6_0_0_Bou00_Mc = 0

    End Sub


    ''' <summary>
    ''' Every layer uses Dx = -(k + 0.005*m_GameTime), where a larger k means a faster, nearer
    ''' layer. At m_GameTime 1000, for example, k=1 gives -6 and k=3 gives -8 pixels per call.
    ''' </summary>
    Private Sub MoveBack0_0_0()

        'ビルの動き
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' Leaves out 10601..18230 because the block further down drives layer 0 in that window
            ' with its own speed.
            If m_GameTime >= 201 And m_GameTime <= 20000 And Not (m_GameTime >= 10601 And m_GameTime <= 18230) Then

                If m_Back_No >= 1 And m_Back_No <= 7 Then ch_Back0_0_0_Dx = -(1 + 0.005 * m_GameTime)
                If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back0_0_0_Dy = 0
                If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back0_0_0_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)
                If m_GameTime >= 201 And m_GameTime <= 20000 Then
                    ch_Back0_0_0_Px += ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py = ch_Back0_0_0_Dy
                End If
                If ch_Back0_0_0_Px <= -B1280 Then
                    ch_Back0_0_0_Px = 0
                End If

            End If

            ' At exactly 10600 the block above has already moved the layer on this call, and this
            ' reset then returns it to the origin before the second window begins.
            If m_GameTime = 10600 Then
                ch_Back0_0_0_Px = 0
                ch_Back0_0_0_Py = 0
                ch_Back0_0_0_Dx = 0
                ch_Back0_0_0_Dy = 0
            End If

            ' This window lies inside 201..20000; the first block skips it, so only this block
            ' moves the layer here.
            If m_GameTime >= 10601 And m_GameTime <= 18230 Then

                ' The speed restarts from elapsed time, giving -1 at 10601 and -(1+0.005*7629),
                ' about -39.1, at 18230. From 18231 the first block takes over again with full
                ' game time, about -92.2.
                If m_Back_No >= 1 And m_Back_No <= 7 Then ch_Back0_0_0_Dx = -(1 + 0.005 * (m_GameTime - 10601))
                If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back0_0_0_Dy = 0
                If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back0_0_0_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)
                If m_GameTime >= 10601 And m_GameTime <= 18230 Then
                    ch_Back0_0_0_Px += ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py = ch_Back0_0_0_Dy
                End If
                If ch_Back0_0_0_Px <= -B1280 Then
                    ch_Back0_0_0_Px = 0
                End If

            End If

        End If

        '背景２
        If m_Back_No >= 1 And m_Back_No <= 7 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 7 Then
            ' And binds tighter than Or, so the test above holds for every m_Back_No from 1 to 7.
            ' With base 2 this layer moves 1 pixel per call faster than layer 0 outside
            ' 10601..18230, and it has no restart window of its own.
            ch_Back2_0_0_Bou00_Dx = -(2 + 0.005 * m_GameTime)
            If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back2_0_0_Bou00_Dy = 0
            If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back2_0_0_Bou00_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)
            ' Dx is recomputed on every call, but it is applied only while m_GameTime is 201 to
            ' 20000.
            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                ch_Back2_0_0_Bou00_Px += ch_Back2_0_0_Bou00_Dx
                ch_Back2_0_0_Bou00_Py = ch_Back2_0_0_Bou00_Dy
            End If
            If ch_Back2_0_0_Bou00_Px <= -B1280 Then
                ch_Back2_0_0_Bou00_Px = 0
            End If
        End If

        If m_Back_No >= 1 And m_Back_No <= 7 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then
            ch_Back3_0_0_Wdu00_Dx = -(3 + 0.005 * m_GameTime)

            ' Overrides the base-3 speed set just above for backs 6 and 7. At m_GameTime 2000, for
            ' example, the speed becomes 18 instead of 13.
            If m_Back_No = 6 Or m_Back_No = 7 Then ch_Back3_0_0_Wdu00_Dx = -(8 + 0.005 * m_GameTime)

            If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back3_0_0_Wdu00_Dy = 0
            If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back3_0_0_Wdu00_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)
            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                ch_Back3_0_0_Wdu00_Px += ch_Back3_0_0_Wdu00_Dx
                ch_Back3_0_0_Wdu00_Py = ch_Back3_0_0_Wdu00_Dy
            End If
            If ch_Back3_0_0_Wdu00_Px <= -B1280 Then
                ch_Back3_0_0_Wdu00_Px = 0
            End If
        End If


        '背景4ビル
        If m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then

            ' Backs 4 and 5 use base 4 and backs 6 and 7 use base 6, so this layer runs faster in
            ' the later backs.
            If m_Back_No = 4 Or m_Back_No = 5 Then ch_Back4_0_0_Bou00_Dx = -(4 + 0.005 * m_GameTime)
            If m_Back_No = 6 Or m_Back_No = 7 Then ch_Back4_0_0_Bou00_Dx = -(6 + 0.005 * m_GameTime)

            If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back4_0_0_Bou00_Dy = 0
            If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back4_0_0_Bou00_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)

            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                ch_Back4_0_0_Bou00_Px += ch_Back4_0_0_Bou00_Dx
                ch_Back4_0_0_Bou00_Py = ch_Back4_0_0_Bou00_Dy
            End If
            If ch_Back4_0_0_Bou00_Px <= -B1280 Then
                ch_Back4_0_0_Bou00_Px = 0
            End If
        End If

        If m_Back_No = 6 Or m_Back_No = 7 Then
            ' Uses base 4, the same formula layer 4 uses in backs 4 and 5.
            If m_Back_No = 6 Or m_Back_No = 7 Then ch_Back6_0_0_Bou00_Dx = -(4 + 0.005 * m_GameTime)

            If m_Back_No >= 1 And m_Back_No <= 9 Then ch_Back6_0_0_Bou00_Dy = 0
            If m_Back_No >= 10 And m_Back_No <= 70 Then ch_Back6_0_0_Bou00_Dy = -0.5 * ((ch_Jiki1_1_Py + 25) - 360)

            If m_GameTime >= 201 And m_GameTime <= 20000 Then
                ch_Back6_0_0_Bou00_Px += ch_Back6_0_0_Bou00_Dx
                ch_Back6_0_0_Bou00_Py = ch_Back6_0_0_Bou00_Dy
            End If
            If ch_Back6_0_0_Bou00_Px <= -B1280 Then
                ch_Back6_0_0_Bou00_Px = 0
            End If
            If m_Back_No = 6 Or m_Back_No = 7 Then
                ' Mct counts every call regardless of m_GameTime. Mc rises by 1 per call while Mct
                ' is 10 to 60 and falls while it is 71 to 120, holding at other counts. Mct goes
                ' back to 0 at 121, so the pattern repeats every 121 calls.
                ch_Back6_0_0_Bou00_Mct += 1
                If ch_Back6_0_0_Bou00_Mct >= 10 And ch_Back6_0_0_Bou00_Mct <= 60 Then ch_Back6_0_0_Bou00_Mc += 1
                If ch_Back6_0_0_Bou00_Mct >= 71 And ch_Back6_0_0_Bou00_Mct <= 120 Then ch_Back6_0_0_Bou00_Mc -= 1
                If ch_Back6_0_0_Bou00_Mct >= 121 Then
                    ch_Back6_0_0_Bou00_Mct = 0
                End If
            End If
        End If

    End Sub


End Class
