' Initializes, moves and draws three side-scrolling background layers onto a caller-supplied
' bitmap. The first is a 1280-by-720 picture cut into 320-by-180 tiles, the second a strip 70
' pixels high, and the third a repeated 182-by-236 image. InitData1_1 resets state through a fixed
' sequence of Init routines. MoveJS_Back0_0_0 updates the shared Px/Py/Dx/Dy fields from
' m_GameTime while m_Back_No is 0, and each Display routine reads those fields to place two
' side-by-side copies of its layer. A layer's Px snaps back to 0 once it reaches -B1280, and the
' copy drawn further right then takes the first copy's place. Display only reads what Move last
' wrote, so Move has to run first each frame for the picture to match the current m_GameTime.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'آ’è‚À‚µ‚½‚¢’lپiƒ}ƒWƒbƒNƒiƒ“ƒo[پj

    '•`‰وگف‚ج‰و–تپiƒoƒbƒNƒoƒbƒtƒ@پj

    '’T‚µ‚ؤ‚¢‚éƒfپ[ƒ^

    Private Sub InitData1_1()
        ' Calls each setup routine once, in the order listed; the background layer fields are
        ' reset first, by InitJS_Back0_0_0.
        InitJS_Back0_0_0() 'گ^ٹڂغ
        InitBack0_0_0() 'ƒxƒ^•”•ھ‚يw
        InitJiki1_1() 'Ž©‹@‚حŒë
        InitJiki1_1Shot1_1() 'Ž©‹@‚جŒَ‚إ‹’
        InitJiki1_1_Stb1_1_Shot1_1() 'ژ©‹@‚جگg‘ور‚µŒَ‚إ‹’
        InitJiki1_1_Bakuhatuen1_1_0() '—p•مˆبŽE
        InitBack4_0_0_O_B00() 'ژè‘O‚e‚Ž‚Æ‚f‚‚ئ‚‚أ‚Œ‚ا
        InitTeki1_1() '“G‚g
        InitTeki1_1_Bakuhatuen1_1_0() '—p•مˆبŽE
        InitTeki1_1_C_V1_Val0_0_0() '“G‚g‹ï‚d‚ذ‚q‚p‚c
        InitTeki1_1_U_V1_Val0_0_0() '“G‚g‚u‚V‚d‚ذ‚q‚|‚z‚h
        InitTeki1_1_U_V1_Val1_0_0()
        InitTeki1_1_U_V1_Val2_0_0()
        InitTeki1_1_U_V1_Val3_0_0()
        InitTeki1_1_D_V1_Val0_0_0() '“G‚g‚c‚V‚d‚ذ‚q‚|‚z‚h
        InitTeki1_1_D_V1_Val1_0_0()
        InitTeki1_1_D_V1_Val2_0_0()
        InitTeki1_1_D_V1_Val3_0_0()
        InitTeki1_1_V3_Val0_0_0()
        InitTeki1_1_MJ_V3_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©’e2
        InitTeki1_1_V3_Val1_0_0()
        InitTeki1_1_V5_Val0_0_0()
        InitTeki1_1_V5_Val1_0_0()
        InitTeki1_1_MJ_V5_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©’e2
        InitTeki1_1_V7_Val0_0_0()
        InitTeki1_1_V9_Val0_0_0()
        InitTeki1_1_V9_Val1_0_0()
        InitTeki1_1_V18_108_En_C_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©‰~ŒNپ©‰~ŒN—񓙁©‰~ŒN‹ï‚d
        InitTeki1_1_V18_108_En_T_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©‰~ŒNپ©‰~ŒN—񓙁©‰~ŒN—F‚s
        InitTeki1_1_V18_108_En_T_Val1_0_0()
        InitTeki1_1_V18_108_En_T_Val2_0_0()
        InitTeki1_1_V18_108_En_T_Val3_0_0()
        InitTeki1_1_Bw_U_V1_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©—ض‚d‚v‚q‚d‚|‚z‚h
        InitTeki1_1_Bw_U_V1_Val1_0_0()
        InitTeki1_1_Bw_U_V1_Val2_0_0()
        InitTeki1_1_Bw_U_V1_Val3_0_0()
        InitTeki1_1_Bw_D_V1_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©—ض‚d‚v‚q‚d‚|‚z‚h
        InitTeki1_1_Bw_D_V1_Val1_0_0()
        InitTeki1_1_Bw_D_V1_Val2_0_0()
        InitTeki1_1_Bw_H_A_D_V1_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©—ض‚g‚`‚c‚d‚|‚z‚g
        InitTeki1_1_Bw_M_A_D_V1_Val0_0_0() 'ˆن“®ƒCƒxƒ“ƒgپ©—ض‚l‚`‚c‚d‚|‚z‚h
        InitItem1_1() 'ƒAƒCƒeƒ€
    End Sub
    '=======================================================
    'گ^ٹڂغپiBackپj
    '=======================================================

    Private Sub InitJS_Back0_0_0()
        ' Zeroes position and per-step delta so the next MoveJS_Back0_0_0 starts the tiled picture
        ' layer from the unscrolled origin.
        ch_JS_Back0_0_0_Px = 0 'گ^ٹڂغپ™پiŒ»چغ’l
        ch_JS_Back0_0_0_Py = 0 'گ^ٹڂغپڑپiŒ»چغ’l
        ch_JS_Back0_0_0_Dx = 0 'گ^ٹڂغپ™پi•ç_•ھ‰ء’lپj
        ch_JS_Back0_0_0_Dy = 0 'گ^ٹڂغپڑپi•ç_•ھ‰ء’lپj
        ' Same reset for the Wdu00 layer; its Py is later overwritten by Dy rather than
        ' accumulated, so only Px really depends on this starting value.
        ch_JS_Back3_0_0_Wdu00_Px = 0 'JS_Back3_0_0_Wdu0172_142_Ptn1_1‚Ì‰E—‚؟Œ»چغ’lپi™j
        ch_JS_Back3_0_0_Wdu00_Py = 0 'JS_Back3_0_0_Wdu0172_142_Ptn1_1‚Ì‰E—‚؟Œ»چغ’lپi‚j
        ch_JS_Back3_0_0_Wdu00_Dx = 0 'JS_Back3_0_0_Wdu0172_142_Ptn1_1‚Ì‰E—‚؟•ç_•ھ’l™
        ch_JS_Back3_0_0_Wdu00_Dy = 0 'JS_Back3_0_0_Wdu0172_142_Ptn1_1‚Ì‰E—‚؟•ç_•ھ’l—
    End Sub
    ''' <summary>
    ''' Advances the background layers by one step. Nothing changes unless m_Back_No is 0, and
    ''' positions move only while m_GameTime is between -1200 and -800 inclusive. Outside that
    ''' window every layer keeps its last position. Horizontally Px grows by a negative Dx each
    ''' call. Vertically Py is assigned Dy directly, so Dy works as an offset, not a speed.
    ''' </summary>
    Private Sub MoveJS_Back0_0_0()
        '-------------------------------------------------------
        'گ^ٹڂغپiBackپj
        '-------------------------------------------------------
        If m_Back_No = 0 Then
            '............................
            'گ^ٹڂغپ™پA‚Ś’Pˆت:[Back]
            '............................
            If (m_GameTime >= -1200) And (m_GameTime <= -800) Then
                If m_Back_No = 0 Then
                    ' Leftward speed grows linearly with time. CInt rounds to the nearest integer,
                    ' with ties to even: t=-1200 gives -1, t=-1100 gives -1.5 which becomes -2,
                    ' t=-1000 gives -2, and t=-800 gives -3.
                    ch_JS_Back0_0_0_Dx = CInt(-(1 + 0.005 * (m_GameTime + 1200))) 'گ^ٹڂغپ™پi•ç_•ھ‰ء’lپj 
                    ch_JS_Back0_0_0_Dy = 0
                End If
                If (m_GameTime >= -1200) And (m_GameTime <= -800) Then
                    ch_JS_Back0_0_0_Px = ch_JS_Back0_0_0_Px + ch_JS_Back0_0_0_Dx
                    ' Assigned, not added, so the picture's vertical position is exactly Dy, which
                    ' is 0 here.
                    ch_JS_Back0_0_0_Py = ch_JS_Back0_0_0_Dy
                End If
                ' Wrap: after the layer has moved B1280 to the left it snaps back to 0. The copy
                ' that DisplayOkunoJS_Back0_0_0_Ptn1_1_1 draws at +B1280 was at that spot the
                ' moment before, so the scroll reads as continuous.
                If ch_JS_Back0_0_0_Px <= -B1280 Then
                    ch_JS_Back0_0_0_Px = 0
                End If
            End If
            '....................................
            'گ^ٹڂغپڑپ]ˆعپiJS_Back3_0_0_Bou0160_70_Ptn1_1 (Ÿ)پ`—LڑݎR}),
            '----------------------------------------------
            If m_Back_No = 0 Then
                ' Computed on every call while m_Back_No is 0, even outside the time window, but
                ' only applied inside it. t=-1200 gives -2, t=-1000 gives -3 and t=-800 gives -4,
                ' so this strip moves faster than the picture layer.
                ch_JS_Back3_0_0_Bou00_Dx = CInt(-(2 + 0.005 * (m_GameTime + 1200))) 'گ^ٹڂغپ™پi•ç_•ھ‰ء’lپj 
                ' Vertical offset sequence, if m_GameTime rises by one per call. It holds at -200
                ' for 21 steps, then climbs by 10 over 20 steps to reach 0 at t=-1160. It holds at
                ' 0, then drops by 10 over 20 steps back to -200 at t=-800. The += and -= steps
                ' rely on visiting every value in those ranges, because skipped or repeated times
                ' change the end offset.
                If (m_GameTime >= -1200) And (m_GameTime <= -1180) Then
                    ch_JS_Back3_0_0_Bou00_Dy = -200
                End If
                If (m_GameTime >= -1179) And (m_GameTime <= -1160) Then
                    ch_JS_Back3_0_0_Bou00_Dy += 10
                End If
                If (m_GameTime >= -1159) And (m_GameTime <= -820) Then
                    ch_JS_Back3_0_0_Bou00_Dy = 0
                End If
                If (m_GameTime >= -819) And (m_GameTime <= -800) Then
                    ch_JS_Back3_0_0_Bou00_Dy -= 10
                End If
            End If
            ' Px accumulates only inside the window; Py simply takes the offset chosen above.
            If (m_GameTime >= -1200) And (m_GameTime <= -800) Then
                ch_JS_Back3_0_0_Bou00_Px = ch_JS_Back3_0_0_Bou00_Px + ch_JS_Back3_0_0_Bou00_Dx
                ch_JS_Back3_0_0_Bou00_Py = ch_JS_Back3_0_0_Bou00_Dy
            End If
            ' Same wrap rule as the picture layer, matched to the second set of pieces that
            ' DisplayJS_Back3_0_0_Bou02_Ptn1_1_1 draws starting at +B1280.
            If ch_JS_Back3_0_0_Bou00_Px <= -B1280 Then
                ch_JS_Back3_0_0_Bou00_Px = 0
            End If 'گ^ٹڂغپڑپ]ˆعپiJS_Back3_0_0_Bou0160_70_Ptn1_1 (Ÿ)پ`—LڑݎR}),
            '....................................
            'گ^ٹڂغپ~پ]ˆعپiJS_Back3_0_0_Wdu0172_142_Ptn1_1 (Ÿ)پ`—LڑݎR}),
            '----------------------------------------------
            If m_Back_No = 0 Then
                ' Fastest of the three layers: t=-1200 gives -8, t=-1000 gives -9 and t=-800 gives
                ' -10.
                ch_JS_Back3_0_0_Wdu00_Dx = CInt(-(8 + 0.005 * (m_GameTime + 1200))) 'گ^ٹڂغپ™پi•ç_•ھ‰ء’lپj 
                ' Same slide-in and slide-out offsets as the strip above, so both layers move
                ' vertically in step.
                If (m_GameTime >= -1200) And (m_GameTime <= -1180) Then
                    ch_JS_Back3_0_0_Wdu00_Dy = -200
                End If
                If (m_GameTime >= -1179) And (m_GameTime <= -1160) Then
                    ch_JS_Back3_0_0_Wdu00_Dy += 10
                End If
                If (m_GameTime >= -1159) And (m_GameTime <= -820) Then
                    ch_JS_Back3_0_0_Wdu00_Dy = 0
                End If
                If (m_GameTime >= -819) And (m_GameTime <= -800) Then
                    ch_JS_Back3_0_0_Wdu00_Dy -= 10
                End If
            End If
            If m_Back_No >= 10 And m_Back_No <= 70 Then
                ch_JS_Back3_0_0_Wdu00_Dy = CInt(-(0.5 * (ch_Jiki1_1_Py + 25 - 360)))
            End If
            If (m_GameTime >= -1200) And (m_GameTime <= -800) Then
                ' Horizontal motion and vertical offset are applied together and only within the
                ' -1200 to -800 window.
                ch_JS_Back3_0_0_Wdu00_Px = ch_JS_Back3_0_0_Wdu00_Px + ch_JS_Back3_0_0_Wdu00_Dx
                ch_JS_Back3_0_0_Wdu00_Py = ch_JS_Back3_0_0_Wdu00_Dy
            End If
            ' Wrap back to 0 after B1280 of travel, matching the second set of copies drawn from
            ' +B1280 in DisplayJS_Back3_0_0_Wd01_Ptn1_1_1.
            If ch_JS_Back3_0_0_Wdu00_Px <= -B1280 Then
                ch_JS_Back3_0_0_Wdu00_Px = 0
            End If 'گ^ٹڂغپ~پ]ˆعپiJS_Back3_0_0_Wdu0172_142_Ptn1_1 (Ÿ)پ`—LڑݎR}),
        End If
    End Sub
    ''' <summary>
    ''' Draws the 1280-by-720 region of Img as sixteen 320-by-180 tiles, column by column and row by
    ''' row. Each destination rectangle has the size of its source, so nothing is scaled. One full
    ''' copy is placed B1280 to the right and another at Px, Py. Img needs at least 1280 by 720
    ''' pixels for every tile to have content.
    ''' </summary>
    Private Sub DisplayOkunoJS_Back0_0_0_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics
        'گ^ٹڂغ 
        g = Graphics.FromImage(CanvasWork)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + B1280, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(0, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + B1280, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(0, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320 + B1280, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(320, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320 + B1280, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(320, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + B1280, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(0, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + B1280, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(0, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320 + B1280, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(320, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320 + B1280, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(320, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + B1280, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(640, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + B1280, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(640, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320 + B1280, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(960, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320 + B1280, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(960, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + B1280, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(640, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + B1280, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(640, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320 + B1280, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(960, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320 + B1280, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(960, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        ' Copy at the layer's own position. It is drawn after the shifted copy, so it is on top
        ' wherever the two overlap.
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(0, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(0, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(320, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(320, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(0, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(0, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(320, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 320, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(320, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(640, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(640, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320, ch_JS_Back0_0_0_Py), New Size(320, 180)), New Rectangle(New Point(960, 0), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320, ch_JS_Back0_0_0_Py + 180), New Size(320, 180)), New Rectangle(New Point(960, 180), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(640, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(640, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320, ch_JS_Back0_0_0_Py + 360), New Size(320, 180)), New Rectangle(New Point(960, 360), New Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back0_0_0_Px + 640 + 320, ch_JS_Back0_0_0_Py + 540), New Size(320, 180)), New Rectangle(New Point(960, 540), New Size(320, 180)), GraphicsUnit.Pixel)
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Draws the first 1280 pixels of a 70-pixel-high strip as four 320-wide pieces at Px, Py, then
    ''' draws the same four pieces again further right. Example: with Px=-300 the first set lands at
    ''' x=-300, 20, 340 and 660.
    ''' </summary>
    Private Sub DisplayJS_Back3_0_0_Bou02_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics
        g = Graphics.FromImage(CanvasWork)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 320, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 640, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 960, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        'گ^ٹڂغپڑپ]ˆعپiJS_Back3_0_0_Bou0160_70_Ptn1_1 (Ÿ)پ`—LڑݎR}),
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + B1280, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(0, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        ' The second set places its first piece at B1280 but the others at fixed 1600, 1920 and
        ' 2240. These follow on 320 apart only when B1280 is 1280, so the two must be changed
        ' together.
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 1600, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(320, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 1920, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(640, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Bou00_Px + 2240, ch_JS_Back3_0_0_Bou00_Py), New Size(320, 70)), New Rectangle(New Point(960, 0), New Size(320, 70)), GraphicsUnit.Pixel)
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Stamps the same 182-by-236 region of Img eight times, 320 pixels apart, which leaves
    ''' 138-pixel gaps between copies. The top edge is Py minus 81. With the vertical offset running
    ''' from -200 to 0, the tops therefore move between -281 and -81.
    ''' </summary>
    Private Sub DisplayJS_Back3_0_0_Wd01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics
        g = Graphics.FromImage(CanvasWork)
        ' Example: with Px=-50 and Py=0 the first four copies sit at x=-50, 270, 590 and 910, all
        ' with their top at y=-81.
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 320, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 640, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 960, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        'گ^ٹڂغپ~پ]ˆعپiJS_Back3_0_0_Wdu0172_142_Ptn1_1 (Ÿ)پ`—LڑݎR}),
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + B1280, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 1600, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 1920, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_JS_Back3_0_0_Wdu00_Px + 2240, ch_JS_Back3_0_0_Wdu00_Py - 81), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        g.Dispose()
    End Sub
End Class
