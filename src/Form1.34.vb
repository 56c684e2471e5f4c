' Draws a scrolling score-ranking board onto a bitmap supplied by the caller, during a fixed span
' of game time. Draw_Score_Ranking picks a text colour from m_Jiki_No and passes the time window
' 8500 to 9000 to DisplayScoreRanking1_1_1, which does all the drawing. Every element of the board
' is placed relative to one x offset that shrinks by 6 pixels per unit of m_GameTime, so calls on
' successive frames slide the board leftward. The code reads the form fields m_Back_No,
' m_GameTime, m_Score and m_Jiki_No and several picture-box images, and changes none of them. Its
' only output is pixels on CanvasWork.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Draws only while m_Back_No is 1 through 7 and m_GameTime lies in the inclusive range Suu7001
	''' to Suu7500. Otherwise it returns without touching the canvas. All positions derive from x =
	''' 1389 - 6 * (m_GameTime - Suu7001). With the window 8500 to 9000 and m_GameTime = 8600, x =
	''' 1389 - 600 = 789. At 9000 it reaches 1389 - 3000 = -1611. Color_Y colours only the score
	''' text, not the images.
	''' </summary>
	Private Sub DisplayScoreRanking1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu7001 As Integer, ByVal Suu7500 As Integer, ByVal Color_Y As System.Drawing.Color)
		' Both range checks use And rather than AndAlso, so both operands are always evaluated.
		' They only read fields, so this has no side effects.
		If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            If (m_GameTime >= Suu7001) And (m_GameTime <= Suu7500) Then
                ' The Graphics object is created only inside the time window and released at the
                ' end of this block, so every drawing call must stay before g.Dispose.
                Dim g As Graphics = Graphics.FromImage(CanvasWork)
                ' Header strip: the top-left 500x50 of PicScoreBana0_0 is copied unscaled to (x +
                ' 300, 60). The three columns span x to x + 1100, so a 500-wide strip starting at
                ' x + 300 is centred on x + 550.
                g.DrawImage(PicScoreBana0_0.Image, New Rectangle(New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 300), 60), New Size(500, 50)), New Rectangle(New Point(0, 0), New Size(500, 50)), GraphicsUnit.Pixel)
                ' Thirty 300x50 panels from the top-left of PicScoreBana0_1 form three columns at
                ' x, x + 400 and x + 800, leaving a 100-pixel gap between columns. Each column has
                ' ten rows at y = 110, 160, ... 560. Source and destination sizes match, so
                ' nothing is scaled.
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))), 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                ' Second column, backing rows 11 to 20: the same ten y positions, shifted 400
                ' pixels right.
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 400, 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                ' Third column, backing rows 21 to 30, shifted 800 pixels right. At m_GameTime
                ' 8600 it starts at 789 + 800 = 1589.
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800, 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
                ' The font and brush are shared by all thirty labels and released after the last
                ' one. If the Geneva family is not installed, the Font constructor substitutes a
                ' default family instead of failing.
                Dim drawFont As New Font("Geneva", 10, FontStyle.Bold)
                Dim drawBrush As New SolidBrush(Color_Y)
                ' Each label sits 61 pixels right of its panel's left edge and 19 pixels below its
                ' top (129 = 110 + 19), so the text moves with its panel as x changes.
                Dim drawPoint As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 129)
                ' Str puts a leading space before a non-negative number and a minus sign before a
                ' negative one. With m_Score = 12000, this reads "Sc-No-01 :  12000" with two
                ' spaces after the colon. If m_Score is below a row's subtraction, that row prints
                ' a negative value.
                g.DrawString("Sc-No-01 : " + Str(m_Score), drawFont, drawBrush, drawPoint)
                Dim drawPoint02 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 179)
                ' Each row is 500 below the one above it. Row 02 is m_Score - 500, and row 30
                ' is m_Score - 14500.
                g.DrawString("Sc-No-02 : " + Str((m_Score - 500)), drawFont, drawBrush, drawPoint02)
                ' Labels 03 to 10 continue down the first column, each 50 pixels below the
                ' previous one, matching the panel rows.
                Dim drawPoint03 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 229)
                g.DrawString("Sc-No-03 : " + Str((m_Score - 1000)), drawFont, drawBrush, drawPoint03)
                Dim drawPoint04 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 279)
                g.DrawString("Sc-No-04 : " + Str((m_Score - 1500)), drawFont, drawBrush, drawPoint04)
                Dim drawPoint05 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 329)
                g.DrawString("Sc-No-05 : " + Str((m_Score - 2000)), drawFont, drawBrush, drawPoint05)
                Dim drawPoint06 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 379)
                g.DrawString("Sc-No-06 : " + Str((m_Score - 2500)), drawFont, drawBrush, drawPoint06)
                Dim drawPoint07 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 429)
                g.DrawString("Sc-No-07 : " + Str((m_Score - 3000)), drawFont, drawBrush, drawPoint07)
                Dim drawPoint08 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 479)
                g.DrawString("Sc-No-08 : " + Str((m_Score - 3500)), drawFont, drawBrush, drawPoint08)
                Dim drawPoint09 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 529)
                g.DrawString("Sc-No-09 : " + Str((m_Score - 4000)), drawFont, drawBrush, drawPoint09)
                Dim drawPoint10 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 61), 579)
                g.DrawString("Sc-No-10 : " + Str((m_Score - 4500)), drawFont, drawBrush, drawPoint10)
                ' Labels 11 to 20 restart at y = 129 in the second column, 400 + 61 pixels right
                ' of x. At m_GameTime 8600 that is 789 + 461 = 1250.
                Dim drawPoint11 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 129)
                g.DrawString("Sc-No-11 : " + Str((m_Score - 5000)), drawFont, drawBrush, drawPoint11)
                Dim drawPoint12 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 179)
                g.DrawString("Sc-No-12 : " + Str((m_Score - 5500)), drawFont, drawBrush, drawPoint12)
                Dim drawPoint13 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 229)
                g.DrawString("Sc-No-13 : " + Str((m_Score - 6000)), drawFont, drawBrush, drawPoint13)
                Dim drawPoint14 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 279)
                g.DrawString("Sc-No-14 : " + Str((m_Score - 6500)), drawFont, drawBrush, drawPoint14)
                Dim drawPoint15 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 329)
                g.DrawString("Sc-No-15 : " + Str((m_Score - 7000)), drawFont, drawBrush, drawPoint15)
                Dim drawPoint16 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 379)
                g.DrawString("Sc-No-16 : " + Str((m_Score - 7500)), drawFont, drawBrush, drawPoint16)
                Dim drawPoint17 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 429)
                g.DrawString("Sc-No-17 : " + Str((m_Score - 8000)), drawFont, drawBrush, drawPoint17)
                Dim drawPoint18 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 479)
                g.DrawString("Sc-No-18 : " + Str((m_Score - 8500)), drawFont, drawBrush, drawPoint18)
                Dim drawPoint19 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 529)
                g.DrawString("Sc-No-19 : " + Str((m_Score - 9000)), drawFont, drawBrush, drawPoint19)
                Dim drawPoint20 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 400 + 61), 579)
                g.DrawString("Sc-No-20 : " + Str((m_Score - 9500)), drawFont, drawBrush, drawPoint20)
                ' Labels 21 to 30 fill the third column at 800 + 61 from x. At m_GameTime 8600
                ' that is 789 + 861 = 1650.
                Dim drawPoint21 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 129)
                g.DrawString("Sc-No-21 : " + Str((m_Score - 10000)), drawFont, drawBrush, drawPoint21)
                Dim drawPoint22 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 179)
                g.DrawString("Sc-No-22 : " + Str((m_Score - 10500)), drawFont, drawBrush, drawPoint22)
                Dim drawPoint23 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 229)
                g.DrawString("Sc-No-23 : " + Str((m_Score - 11000)), drawFont, drawBrush, drawPoint23)
                Dim drawPoint24 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 279)
                g.DrawString("Sc-No-24 : " + Str((m_Score - 11500)), drawFont, drawBrush, drawPoint24)
                Dim drawPoint25 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 329)
                g.DrawString("Sc-No-25 : " + Str((m_Score - 12000)), drawFont, drawBrush, drawPoint25)
                Dim drawPoint26 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 379)
                g.DrawString("Sc-No-26 : " + Str((m_Score - 12500)), drawFont, drawBrush, drawPoint26)
                Dim drawPoint27 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 429)
                g.DrawString("Sc-No-27 : " + Str((m_Score - 13000)), drawFont, drawBrush, drawPoint27)
                Dim drawPoint28 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 479)
                g.DrawString("Sc-No-28 : " + Str((m_Score - 13500)), drawFont, drawBrush, drawPoint28)
                Dim drawPoint29 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 529)
                g.DrawString("Sc-No-29 : " + Str((m_Score - 14000)), drawFont, drawBrush, drawPoint29)
                Dim drawPoint30 As Point = New Point(((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 61), 579)
                g.DrawString("Sc-No-30 : " + Str((m_Score - 14500)), drawFont, drawBrush, drawPoint30)
                ' No further text follows, so the font and brush are freed here. The Graphics
                ' object stays in use for the portrait below.
                drawFont.Dispose()
                drawBrush.Dispose()
                ' A 270x600 portrait from one of three picture boxes is drawn at (x + 1200, 60), a
                ' 100-pixel gap right of the third column, which ends at x + 1100. It spans y 60
                ' to 660, covering the header and all rows. If m_Jiki_No is not 1, 2 or 3, no
                ' portrait is drawn. When this method is reached through Draw_Score_Ranking,
                ' m_Jiki_No is one of those three, so exactly one portrait appears.
                If m_Jiki_No = 1 Then
                    g.DrawImage(PicLayerCg14_1.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 400, 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
                End If
                ' The checks are separate Ifs rather than ElseIf, but the values are distinct, so
                ' at most one branch runs.
                If m_Jiki_No = 2 Then
                    g.DrawImage(PicLayerCg14_2.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 400, 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
                End If
                If m_Jiki_No = 3 Then
                    g.DrawImage(PicLayerCg14_3.Image, New Rectangle(New Point((1389 - (6 * (m_GameTime - Suu7001))) + 800 + 400, 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
                End If
                ' Releases only the Graphics created above. CanvasWork belongs to the caller and
                ' stays usable after this returns.
                g.Dispose()
            End If
		End If
		
	End Sub
	''' <summary>
	''' Maps m_Jiki_No to a label colour: 1 is yellow, 2 is orange-red, 3 is cyan. It passes the
	''' same window of 8500 through 9000, which is 501 time values, for all three. Any other
	''' m_Jiki_No draws nothing, and the m_Back_No check is left to the callee. The board is drawn
	''' only when m_GameTime falls in this window, so callers can invoke this every frame without
	''' extra checks.
	''' </summary>
	Private Sub Draw_Score_Ranking(ByVal CanvasWork As Bitmap)
		' The two window bounds appear as literals in all three calls; changing the timing means
		' editing each call alike.
		If m_Jiki_No = 1 Then
			DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.Yellow)
		End If
		If m_Jiki_No = 2 Then
			DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.OrangeRed)
		End If
		If m_Jiki_No = 3 Then
			DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.Cyan)
		End If
	End Sub
End Class
