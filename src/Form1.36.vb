' Renders one frame of the game onto a shared bitmap, advances the game state on each timer tick,
' and also handles high scores, background music and key-driven velocities. Timer1_Tick drives
' everything in order: it resets data at fixed m_GameTime values, increments m_GameTime, runs the
' draw chain that ends by handing the bitmap to the form, runs the move routines and Game_Loop0_0,
' plays music cues, and calls Refresh. DrawImageData03 repeats the same draw chain without any
' state updates. m_Back_No and m_GameTime are the shared state most methods branch on, and
' Game_Loop0_0 is what switches m_Back_No between 0 and the in-game range 1 to 7. Keys_Down_Set
' and Keys_Up_Set turn the Keys_ flags into ch_Jiki1_1_Dx and ch_Jiki1_1_Dy for the move routines.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws the m_Jiki_Suu count as a row of 16×16 icons cut from PicJikiSuu123, or hands counts
    ''' of 7 and up to Draw_Ptn_JikiSuu1_1_1, then draws a label whose color follows m_Jiki_No.
    ''' Suu600 shifts every X coordinate; both callers pass 600, so the first icon lands at X 700.
    ''' </summary>
    Private Sub DrawJikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)  '自機数を描画する

        ' This range of 1 to 11 is wider than the 1 to 7 used by DisplayScore1_1_1, Game_Loop0_0
        ' and the music, so the count also draws when m_Back_No is 8 to 11.
        If (m_Back_No >= 1 And m_Back_No <= 11) Then
            If (m_GameTime >= 201) Then  'ゲーム開始(準備)表示後
                If (m_Jiki_Suu_Gage_On = 1) Then
                    ' Counts above 50000, and counts of 0 or below, draw no icons; only 1 to 6 use
                    ' the explicit rows that follow.
                    If (m_Jiki_Suu >= 7 And m_Jiki_Suu <= 50000) Then
                        Draw_Ptn_JikiSuu1_1_1(CanvasWork, Suu600)
                    End If
                    '
                    If (m_Jiki_Suu = 6) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        ' The source rectangle picks column m_Jiki_No - 1 of a horizontal strip of
                        ' 16-pixel cells, so m_Jiki_No 2 reads source X 16 to 31; m_Jiki_No must
                        ' be at least 1 for the cell to start inside the strip.
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g3 As Graphics
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g4 As Graphics
                        g4 = Graphics.FromImage(CanvasWork)
                        g4.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g5 As Graphics
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g6 As Graphics
                        g6 = Graphics.FromImage(CanvasWork)
                        g6.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(200 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        ' The Graphics objects are released only after every icon of this branch
                        ' is drawn; all of them target the same CanvasWork, so the order of
                        ' release does not change the image.
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                        g5.Dispose()
                        g6.Dispose()
                    End If
                    ' Same layout as the six-icon branch with one icon fewer, so the row ends at X
                    ' 180 + Suu600.
                    If (m_Jiki_Suu = 5) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g3 As Graphics
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g4 As Graphics
                        g4 = Graphics.FromImage(CanvasWork)
                        g4.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g5 As Graphics
                        g5 = Graphics.FromImage(CanvasWork)
                        g5.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(180 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                        g5.Dispose()
                    End If
                    ' Four icons, the last at X 160 + Suu600.
                    If (m_Jiki_Suu = 4) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g3 As Graphics
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g4 As Graphics
                        g4 = Graphics.FromImage(CanvasWork)
                        g4.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(160 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                        g4.Dispose()
                    End If
                    ' Three icons, ending at X 140 + Suu600.
                    If (m_Jiki_Suu = 3) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g3 As Graphics
                        g3 = Graphics.FromImage(CanvasWork)
                        g3.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(140 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        g1.Dispose()
                        g2.Dispose()
                        g3.Dispose()
                    End If
                    ' Two icons at X 100 and 120 plus Suu600.
                    If (m_Jiki_Suu = 2) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        Dim g2 As Graphics
                        g2 = Graphics.FromImage(CanvasWork)
                        g2.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(120 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        g1.Dispose()
                        g2.Dispose()
                    End If
                    ' A single icon at X 100 + Suu600; a count of 0 reaches none of these branches
                    ' and draws only the label.
                    If (m_Jiki_Suu = 1) Then
                        Dim g1 As Graphics
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.DrawImage(PicJikiSuu123.Image, _
                        New Rectangle(New Point(100 + Suu600, 22), New Size(16, 16)), _
                        New Rectangle(New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                        GraphicsUnit.Pixel)
                        g1.Dispose()
                    End If
                    ' Label color follows m_Jiki_No: 1 yellow, 2 orange-red, 3 cyan, the same
                    ' colors as the three score columns in DisplayScore1_1_1; any other value
                    ' draws no label.
                    If (m_Jiki_No = 1) Then
                        Dim font As New Font("Geneva", 6, FontStyle.Bold)
                        Dim brushA As New SolidBrush(Color.Yellow)
                        ' The label sits at X 52 + Suu600, Y 26, to the left of the icons starting
                        ' at X 100 + Suu600; with 600 that is X 652.
                        Dim cg1 As Point = New Point(52 + Suu600, 26)
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        ' The label is drawn only for counts 0 to 6, so no label comes from this
                        ' method when the count is 7 or more and Draw_Ptn_JikiSuu1_1_1 is used.
                        If (m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6) Then
                            g.DrawString("JIKI SUU : ", font, brushA, cg1)
                        End If
                        g.Dispose()
                        brushA.Dispose()
                        font.Dispose()
                    End If
                    If (m_Jiki_No = 2) Then
                        Dim font As New Font("Geneva", 6, FontStyle.Bold)
                        Dim brushA As New SolidBrush(Color.OrangeRed)
                        Dim cg1 As Point = New Point(52 + Suu600, 26)
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        If (m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6) Then
                            g.DrawString("JIKI SUU : ", font, brushA, cg1)
                        End If
                        g.Dispose()
                        brushA.Dispose()
                        font.Dispose()
                    End If
                    If (m_Jiki_No = 3) Then
                        Dim font As New Font("Geneva", 6, FontStyle.Bold)
                        Dim brushA As New SolidBrush(Color.Cyan)
                        Dim cg1 As Point = New Point(52 + Suu600, 26)
                        Dim g As Graphics
                        g = Graphics.FromImage(CanvasWork)
                        If (m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6) Then
                            g.DrawString("JIKI SUU : ", font, brushA, cg1)
                        End If
                        g.Dispose()
                        brushA.Dispose()
                        font.Dispose()
                    End If

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Raises each of the three high scores to its current score when the score is strictly
    ''' greater, so a tie or a lower score leaves the high score as it is. Game_Loop0_0 calls this
    ''' before each InitData1_1 and at m_GameTime 9000, so scores are captured before Timer1_Tick
    ''' zeroes them at m_GameTime 200.
    ''' </summary>
    Private Sub HiScore123_UpDate()

        'スコア1 Update
        If (m_Score_p1 > m_HiScore_p1) Then
            m_HiScore_p1 = m_Score_p1
        End If
        'スコア2 Update
        If (m_Score_p2 > m_HiScore_p2) Then
            m_HiScore_p2 = m_Score_p2
        End If
        'スコア3 Update
        If (m_Score_p3 > m_HiScore_p3) Then
            m_HiScore_p3 = m_Score_p3
        End If
    End Sub

    ''' <summary>
    ''' Draws score and high-score text for three players in three columns at X 52, 252 and 452,
    ''' with the score on row Y 13 and the high score on row Y 22. Str gives non-negative numbers a
    ''' leading space, so a score of 1500 reads "1P SCORE :  1500".
    ''' </summary>
    Private Sub DisplayScore1_1_1(ByVal CanvasWork As Bitmap)

        ' Limited to m_Back_No 1 to 7, narrower than the 1 to 11 range of DrawJikiSuu1_1_1.
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (m_GameTime >= 201) Then  'ゲーム開始(準備)表示後
                ' m_Score_On must equal exactly 1; any other value hides all six lines.
                If (m_Score_On = 1) Then
                    ' This font serves both the score and the high-score line of the first column,
                    ' so it can only be disposed after both are drawn.
                    Dim font As New Font("Geneva", 6, FontStyle.Bold)
                    'スコア1
                    Dim brushA1 As New SolidBrush(Color.Yellow)
                    Dim cg1 As Point = New Point(52, 13)
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)
                    g1.DrawString("1P SCORE : " & Str(m_Score_p1), font, brushA1, cg1)
                    'ハイスコア1
                    Dim brushA4 As New SolidBrush(Color.Yellow)
                    Dim cg4 As Point = New Point(52, 22)
                    Dim g4 As Graphics
                    g4 = Graphics.FromImage(CanvasWork)
                    g4.DrawString("1P HISCORE : " & Str(m_HiScore_p1), font, brushA4, cg4)
                    '
                    Dim font2 As New Font("Geneva", 6, FontStyle.Bold)
                    'スコア2
                    Dim brushA2 As New SolidBrush(Color.OrangeRed)
                    Dim cg2 As Point = New Point(252, 13)
                    Dim g2 As Graphics
                    g2 = Graphics.FromImage(CanvasWork)
                    g2.DrawString("2P SCORE : " & Str(m_Score_p2), font2, brushA2, cg2)
                    'ハイスコア2
                    Dim brushA5 As New SolidBrush(Color.OrangeRed)
                    Dim cg5 As Point = New Point(252, 22)
                    Dim g5 As Graphics
                    g5 = Graphics.FromImage(CanvasWork)
                    g5.DrawString("2P HISCORE : " & Str(m_HiScore_p2), font2, brushA5, cg5)
                    '
                    Dim font3 As New Font("Geneva", 6, FontStyle.Bold)
                    'スコア3
                    Dim brushA3 As New SolidBrush(Color.Cyan)
                    Dim cg3 As Point = New Point(452, 13)
                    Dim g3 As Graphics
                    g3 = Graphics.FromImage(CanvasWork)
                    g3.DrawString("3P SCORE : " & Str(m_Score_p3), font3, brushA3, cg3)
                    'ハイスコア3
                    Dim brushA6 As New SolidBrush(Color.Cyan)
                    Dim cg6 As Point = New Point(452, 22)
                    Dim g6 As Graphics
                    g6 = Graphics.FromImage(CanvasWork)
                    g6.DrawString("3P HISCORE : " & Str(m_HiScore_p3), font3, brushA6, cg6)
                    ' Graphics, brushes and fonts are all released only after all six strings are
                    ' drawn, because each font is shared by two DrawString calls.
                    g1.Dispose()
                    g2.Dispose()
                    g3.Dispose()
                    g4.Dispose()
                    g5.Dispose()
                    g6.Dispose()
                    brushA1.Dispose()
                    brushA2.Dispose()
                    brushA3.Dispose()
                    brushA4.Dispose()
                    brushA5.Dispose()
                    brushA6.Dispose()
                    font.Dispose()
                    font2.Dispose()
                    font3.Dispose()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds a whole frame with the same draw chain as Timer1_Tick but without incrementing
    ''' m_GameTime, moving anything or calling Refresh. The order sets the layering: each call
    ''' paints over the ones before it.
    ''' </summary>
    Private Sub DrawImageData03(ByVal CanvasWork As Bitmap)

        ' The backdrop goes first so every later sprite and text layer covers it.
        DisplayBack0_0_0(CanvasWork)
        DrawTeki1_1_Bw_M_A_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_H_A_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V5_Val0_0_0(CanvasWork)
        DisplayTeki1_1(CanvasWork)
        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)
        DisplayItem1_1_1(CanvasWork)
        DrawTeki1_1_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_V5_Val1_0_0(CanvasWork)
        DrawTeki1_1_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_V9_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val3_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val2_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val0_0_0(CanvasWork)
        ' These routines run after all the DrawTeki calls, so their output is drawn over those
        ' layers.
        DisplayJiki1_1_BladeCircle1_1_1(CanvasWork)
        DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork)
        DisplayJiki1_1_1_Shot1_1_1(CanvasWork)
        DisplayJiki1_1_1(CanvasWork)
        DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork)
        DisplayThankYou1_1_1(CanvasWork)
        DisplayGameClear1_1_1(CanvasWork)
        DisplayGameWarning1_1_1(CanvasWork)
        DisplayStageNo1_1_1(CanvasWork)
        DisplayGameStart1_1_1(CanvasWork)
        DrawStaffRoll1_1_1(CanvasWork)
        DisplayText_CdCg01(CanvasWork)
        Draw_Score_Ranking(CanvasWork)
        DisplayGameOver1_1_1(CanvasWork)
        Draw_Gage1_1_1(CanvasWork)
        ' 600 is the horizontal offset added to every X coordinate inside DrawJikiSuu1_1_1.
        DrawJikiSuu1_1_1(CanvasWork, 600)
        DisplayScore1_1_1(CanvasWork)
        DisplayJikiSelect1_1_1(CanvasWork)
        DisplayOp_Cg1_1_1(CanvasWork)
        ' Must stay last, because it publishes the finished bitmap to the form.
        DisplayUpDate(CanvasWork)  '描画処理

    End Sub

    ''' <summary>
    ''' Switches the game between its waiting phase (m_Back_No 0) and its playing phase (1 to 7)
    ''' from m_GameTime, and only when m_Version_No is 0; any other value makes this method do
    ''' nothing.
    ''' </summary>
    Private Sub Game_Loop0_0()

        If (m_Version_No = 0) Then

            If (m_Back_No = 0) Then  '背景なし ゲーム準備
                ' After a game ends m_GameTime is set to -1600, so with one increment per tick
                ' this fires 799 ticks later, when the value reaches -801.
                If (m_GameTime >= -801) Then
                    HiScore123_UpDate()
                    InitData1_1()
                    m_Back_No = 1
                    ' Setting 199 instead of 200 means the next tick's opening check sees 199 and
                    ' increments it to 200; on the tick after that Timer1_Tick sees 200, calls
                    ' InitData1_1 and zeroes the scores, and m_GameTime then becomes 201, the
                    ' first value that passes the draw gates.
                    m_GameTime = 199
                End If
            End If
            If (m_Back_No >= 1 And m_Back_No <= 7) Then
                ' The exact-value test fires once per game, because m_GameTime rises by one per
                ' tick.
                If (m_GameTime = 9000) Then  'Update
                    HiScore123_UpDate()
                End If
                ' The high scores are updated before InitData1_1 and the later score reset, so the
                ' final scores of the game are kept. The jump to -1600 lines up with the
                ' waiting-phase music cues at -1598 and -1597.
                If (m_GameTime >= 18600) Then  'ゲーム終了
                    HiScore123_UpDate()
                    InitData1_1()
                    m_Back_No = 0
                    m_GameTime = -1600
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Makes the bitmap the form's background. Bitmap is a reference type, so the form holds the
    ''' same object that later frames draw into.
    ''' </summary>
    Private Sub DisplayUpDate(ByVal CanvasWork As Bitmap)

        BackgroundImage = CanvasWork

    End Sub

    ''' <summary>
    ''' Music cues are keyed to exact m_GameTime values, so each fires once per pass. Stop runs one
    ''' tick before each Play, and each track loops until the next Stop.
    ''' </summary>
    Private Sub Play_Sound_Bgm1_1_1()

        If (m_Back_No = 0) Then
            ' After a game ends at -1600, the next ticks reach -1599 (no cue), then -1598 (stop),
            ' then -1597 (start of the waiting-phase loop).
            If (m_GameTime = -1598) Then
                My.Computer.Audio.Stop()
            End If
            If (m_GameTime = -1597) Then  ' ゲーム開始(準備)
                My.Computer.Audio.Play("sound/SoundBgm03_0.wav", AudioPlayMode.BackgroundLoop)
            End If
        End If

        ' In-game cues switch tracks at 203, 9603 and 14603; each is preceded by a Stop one tick
        ' earlier.
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (m_GameTime = 202) Then
                My.Computer.Audio.Stop()
            End If
            If (m_GameTime = 203) Then  'ゲーム中
                My.Computer.Audio.Play("sound/SoundBgm03_1.wav", AudioPlayMode.BackgroundLoop)
            End If
            If (m_GameTime = 9602) Then
                My.Computer.Audio.Stop()
            End If
            If (m_GameTime = 9603) Then  'ゲーム中
                My.Computer.Audio.Play("sound/SoundBgm03_2.wav", AudioPlayMode.BackgroundLoop)
            End If
            If (m_GameTime = 14602) Then
                My.Computer.Audio.Stop()
            End If
            If (m_GameTime = 14603) Then  'ゲーム中
                My.Computer.Audio.Play("sound/SoundBgm03_3.wav", AudioPlayMode.BackgroundLoop)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs one game step per tick. It resets data at fixed times, advances m_GameTime, draws,
    ''' moves, updates the phase and music, and then repaints. Every later step depends on this
    ''' order.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick

        ' These checks run before the increment, so they see the value left by the previous tick.
        ' At 200 this is the start-of-game reset that Game_Loop0_0 sets up; at 8990 it comes ten
        ' ticks before the high-score update at 9000.
        If (m_GameTime = -400 Or m_GameTime = 200 Or m_GameTime = 8990) Then
            InitData1_1()
        End If
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            ' Score and tally counters are zeroed only when the game is in the playing range and
            ' m_GameTime is exactly 200.
            If (m_GameTime = 200) Then
                m_Score = 0
                m_Score_p1 = 0
                m_Score_p2 = 0
                m_Score_p3 = 0
                m_Gekituisuu = 0
                m_Itemusuu = 0
                m_CoinItemusuu = 0
                m_Bladesuu = 0
                m_Totalsuu = 0
            End If
        End If
        ' Incrementing before drawing means the draw gates, the move routines, Game_Loop0_0 and
        ' the music cues all see this tick's new value.
        m_GameTime += 1

        ' The same draw chain as DrawImageData03, here drawing into the form's CanvasWork;
        ' backdrop first and HUD last sets the layering.
        DisplayBack0_0_0(CanvasWork)
        DrawTeki1_1_Bw_M_A_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_H_A_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V5_Val0_0_0(CanvasWork)
        DisplayTeki1_1(CanvasWork)
        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)
        DisplayItem1_1_1(CanvasWork)
        DrawTeki1_1_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_V5_Val1_0_0(CanvasWork)
        DrawTeki1_1_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_V9_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val3_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val2_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_T_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_C_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val3_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val0_0_0(CanvasWork)
        DisplayJiki1_1_BladeCircle1_1_1(CanvasWork)
        DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork)
        DisplayJiki1_1_1_Shot1_1_1(CanvasWork)
        DisplayJiki1_1_1(CanvasWork)
        DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork)
        DisplayThankYou1_1_1(CanvasWork)
        DisplayGameClear1_1_1(CanvasWork)
        DisplayGameWarning1_1_1(CanvasWork)
        DisplayStageNo1_1_1(CanvasWork)
        DisplayGameStart1_1_1(CanvasWork)
        DrawStaffRoll1_1_1(CanvasWork)
        DisplayText_CdCg01(CanvasWork)
        Draw_Score_Ranking(CanvasWork)
        DisplayGameOver1_1_1(CanvasWork)
        Draw_Gage1_1_1(CanvasWork)
        DrawJikiSuu1_1_1(CanvasWork, 600)
        DisplayScore1_1_1(CanvasWork)
        DisplayJikiSelect1_1_1(CanvasWork)
        DisplayOp_Cg1_1_1(CanvasWork)
        DisplayUpDate(CanvasWork)  '描画処理

        ' Movement runs after the frame is drawn, so each frame shows the positions left by the
        ' previous tick's updates.
        MoveBack0_0_0()
        MoveBack4_0_0_O_B00()
        MoveJiki1_1()
        SetJiki1_1Shot1_1_J1()
        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()
        MoveJiki1_1_Bakuhatuen1_1_0()

        ' Game_Loop0_0 can change m_Back_No and m_GameTime here, and every call below sees the
        ' changed values in the same tick.
        Game_Loop0_0()
        PutGameNo03()
        PutEnemyRoll01(9000)
        ' MoveTeki1_1 is called for each index from 0 to 56 in ascending order, 57 calls per tick.
        MoveTeki1_1(0)
        MoveTeki1_1(1)
        MoveTeki1_1(2)
        MoveTeki1_1(3)
        MoveTeki1_1(4)
        MoveTeki1_1(5)
        MoveTeki1_1(6)
        MoveTeki1_1(7)
        MoveTeki1_1(8)
        MoveTeki1_1(9)
        MoveTeki1_1(10)
        MoveTeki1_1(11)
        MoveTeki1_1(12)
        MoveTeki1_1(13)
        MoveTeki1_1(14)
        MoveTeki1_1(15)
        MoveTeki1_1(16)
        MoveTeki1_1(17)
        MoveTeki1_1(18)
        MoveTeki1_1(19)
        MoveTeki1_1(20)
        MoveTeki1_1(21)
        MoveTeki1_1(22)
        MoveTeki1_1(23)
        MoveTeki1_1(24)
        MoveTeki1_1(25)
        MoveTeki1_1(26)
        MoveTeki1_1(27)
        MoveTeki1_1(28)
        MoveTeki1_1(29)
        MoveTeki1_1(30)
        MoveTeki1_1(31)
        MoveTeki1_1(32)
        MoveTeki1_1(33)
        MoveTeki1_1(34)
        MoveTeki1_1(35)
        MoveTeki1_1(36)
        MoveTeki1_1(37)
        MoveTeki1_1(38)
        MoveTeki1_1(39)
        MoveTeki1_1(40)
        MoveTeki1_1(41)
        MoveTeki1_1(42)
        MoveTeki1_1(43)
        MoveTeki1_1(44)
        MoveTeki1_1(45)
        MoveTeki1_1(46)
        MoveTeki1_1(47)
        MoveTeki1_1(48)
        MoveTeki1_1(49)
        MoveTeki1_1(50)
        MoveTeki1_1(51)
        MoveTeki1_1(52)
        MoveTeki1_1(53)
        MoveTeki1_1(54)
        MoveTeki1_1(55)
        MoveTeki1_1(56)
        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveItem1_1()
        Put_Teki1_1_Tama_No3()

        ' Runs after Game_Loop0_0, so on the tick a game ends it already sees m_Back_No 0 and
        ' m_GameTime -1600, and no cue fires that tick.
        Play_Sound_Bgm1_1_1()  '効果音演奏処理

        ' Forces the form to repaint so that the frame published by DisplayUpDate shows on this
        ' tick.
        Refresh()

    End Sub

    ''' <summary>
    ''' Sets the velocity to 20 plus ch_Item1_1_Jiki1_1_Speed on each pressed axis; with a speed
    ''' bonus of 5 the magnitude is 25. Down is checked after Up and Right after Left, so when both
    ''' keys of an axis read 1 the positive value wins.
    ''' </summary>
    Private Sub Keys_Down_Set()

        If (Keys_Up = 1) Then
            ch_Jiki1_1_Dy = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If (Keys_Down = 1) Then
            ch_Jiki1_1_Dy = 20 + ch_Item1_1_Jiki1_1_Speed
        End If
        If (Keys_Left = 1) Then
            ch_Jiki1_1_Dx = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If (Keys_Right = 1) Then
            ch_Jiki1_1_Dx = 20 + ch_Item1_1_Jiki1_1_Speed
        End If

    End Sub

    ''' <summary>
    ''' An axis is zeroed when either of its two flags reads 0, so with Up at 1 and Down at 0
    ''' ch_Jiki1_1_Dy still becomes 0. Velocity stays nonzero only while neither key of that axis
    ''' reads 0.
    ''' </summary>
    Private Sub Keys_Up_Set()

        If (Keys_Up = 0) Then
            ch_Jiki1_1_Dy = 0
        End If
        If (Keys_Down = 0) Then
            ch_Jiki1_1_Dy = 0
        End If
        If (Keys_Left = 0) Then
            ch_Jiki1_1_Dx = 0
        End If
        If (Keys_Right = 0) Then
            ch_Jiki1_1_Dx = 0
        End If

    End Sub

End Class
