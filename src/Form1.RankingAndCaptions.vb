' Draws a sliding score-ranking panel and several caption images onto a bitmap the caller
' supplies, reading the form fields m_Back_No, m_GameTime, m_Score and m_Jiki_No.
' Draw_Score_Ranking picks a text colour from m_Jiki_No and hands a fixed time window to
' DisplayScoreRanking1_1_1. That method draws the whole panel at an x position that moves left as
' m_GameTime grows. The caption methods each pass one picture and one number to Draw_2DTextCg1_1_1
' or Draw_2DTextCg1_1_0, which do the drawing. Every drawing method here does nothing unless
' m_Back_No is between 1 and 7.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Computes one base x from m_GameTime, 1389 - 6 * (m_GameTime - Suu7001), and places every
	''' element of the panel at a fixed offset from it. The elements are a header banner, three
	''' columns of ten row banners, the score text and a character portrait. Because all positions
	''' share that base, the panel slides left as one block at 6 pixels per unit of m_GameTime.
	''' </summary>
	Public Sub DisplayScoreRanking1_1_1(ByVal CanvasWork As System.Drawing.Bitmap, ByVal Suu7001 As Integer, ByVal Suu7500 As Integer, ByVal Color_Y As System.Drawing.Color)
		
		' The m_Back_No gate is checked first, so for any value outside 1 to 7 nothing is drawn,
		' whatever the time.
		If (m_Back_No >= 1 And m_Back_No <= 7) Then
			' Both ends of the window are inclusive. With the 8500 and 9000 passed by
			' Draw_Score_Ranking, the base x is 1389 at time 8500 and 789 at 8600. At 9000 it is
			' -1611, so the portrait's right edge (base + 1200 + 270) sits at -141, left of x = 0.
			If (m_GameTime >= Suu7001 And m_GameTime <= Suu7500) Then
				' The Using block disposes the Graphics at End Using, so each call creates and
				' releases its own drawing surface on CanvasWork.
				Using g As Graphics = Graphics.FromImage(CanvasWork)
				
				' The 500x50 header banner is drawn 300 pixels right of the base at y = 60. Its
				' width makes it end at base + 800, where the third column begins.
				g.DrawImage(PicScoreBana0_0.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 300), 60), New Size(500, 50)), New Rectangle(New Point(0, 0), New Size(500, 50)), GraphicsUnit.Pixel)
				' The first column holds ten 300x50 banners from y = 110 to 560, stacked with no
				' gap because the step equals the height. The whole source image is copied at 1:1
				' scale.
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001)), 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				
				' The second column repeats the same ten rows 400 pixels right of the first, which
				' leaves a 100-pixel gap after each 300-pixel banner.
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400), 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				
				' The third column sits 800 pixels right of the base. At m_GameTime 8600 the
				' columns start at 789, 1189 and 1589.
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 110), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 160), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 210), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 260), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 310), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 360), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 410), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 460), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 510), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				g.DrawImage(PicScoreBana0_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800), 560), New Size(300, 50)), New Rectangle(New Point(0, 0), New Size(300, 50)), GraphicsUnit.Pixel)
				
				' The font and brush are created on each call and disposed explicitly after the
				' last string is drawn. The brush carries the colour chosen by Draw_Score_Ranking.
				Dim Font_Name As New System.Drawing.Font("Geneva", 10, FontStyle.Bold)
				Dim Font_Brush As New SolidBrush(Color_Y)
				Dim Position As Point
				
				' Each string is inset 61 pixels from its column's left edge and 19 pixels below
				' its banner's top, so row one of column one is at (base + 61, 129). The values
				' come from m_Score by subtracting 500 per row. Str puts a leading space before a
				' non-negative number and a minus sign before a negative one. For example, an
				' m_Score of 300 gives " 300" on row 01 and "-200" on row 02.
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 129)
				g.DrawString("Sc-No-01 : " & Str(m_Score), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 179)
				g.DrawString("Sc-No-02 : " & Str(m_Score - 500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 229)
				g.DrawString("Sc-No-03 : " & Str(m_Score - 1000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 279)
				g.DrawString("Sc-No-04 : " & Str(m_Score - 1500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 329)
				g.DrawString("Sc-No-05 : " & Str(m_Score - 2000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 379)
				g.DrawString("Sc-No-06 : " & Str(m_Score - 2500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 429)
				g.DrawString("Sc-No-07 : " & Str(m_Score - 3000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 479)
				g.DrawString("Sc-No-08 : " & Str(m_Score - 3500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 529)
				g.DrawString("Sc-No-09 : " & Str(m_Score - 4000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 61), 579)
				g.DrawString("Sc-No-10 : " & Str(m_Score - 4500), Font_Name, Font_Brush, Position)
				
				' The second column continues the labels with 11 to 20 and subtracts 5000 to 9500.
				' The text x is base + 461.
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 129)
				g.DrawString("Sc-No-11 : " & Str(m_Score - 5000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 179)
				g.DrawString("Sc-No-12 : " & Str(m_Score - 5500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 229)
				g.DrawString("Sc-No-13 : " & Str(m_Score - 6000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 279)
				g.DrawString("Sc-No-14 : " & Str(m_Score - 6500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 329)
				g.DrawString("Sc-No-15 : " & Str(m_Score - 7000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 379)
				g.DrawString("Sc-No-16 : " & Str(m_Score - 7500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 429)
				g.DrawString("Sc-No-17 : " & Str(m_Score - 8000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 479)
				g.DrawString("Sc-No-18 : " & Str(m_Score - 8500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 529)
				g.DrawString("Sc-No-19 : " & Str(m_Score - 9000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 400 + 61), 579)
				g.DrawString("Sc-No-20 : " & Str(m_Score - 9500), Font_Name, Font_Brush, Position)
				
				' The third column's labels run from 21 to 30, with the text placed at base + 861.
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 129)
				g.DrawString("Sc-No-21 : " & Str(m_Score - 5000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 179)
				g.DrawString("Sc-No-22 : " & Str(m_Score - 5500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 229)
				g.DrawString("Sc-No-23 : " & Str(m_Score - 6000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 279)
				g.DrawString("Sc-No-24 : " & Str(m_Score - 6500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 329)
				g.DrawString("Sc-No-25 : " & Str(m_Score - 7000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 379)
				g.DrawString("Sc-No-26 : " & Str(m_Score - 7500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 429)
				g.DrawString("Sc-No-27 : " & Str(m_Score - 8000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 479)
				g.DrawString("Sc-No-28 : " & Str(m_Score - 8500), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 529)
				g.DrawString("Sc-No-29 : " & Str(m_Score - 9000), Font_Name, Font_Brush, Position)
				Position = New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 61), 579)
				g.DrawString("Sc-No-30 : " & Str(m_Score - 9500), Font_Name, Font_Brush, Position)
				' Nothing after this point draws text, so the font and brush can be released
				' before the portrait is drawn.
				Font_Name.Dispose()
				Font_Brush.Dispose()
				
				' The portrait is 270x600, starts at base + 1200 and y = 60, and covers the height
				' of the header plus all ten rows (60 to 660). Only m_Jiki_No values 1, 2 and 3
				' select a portrait. Any other value leaves this area empty, while the banners and
				' text are still drawn.
				If (m_Jiki_No = 1) Then
					g.DrawImage(PicLayerCg14_1.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 400), 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
				End If
				If (m_Jiki_No = 2) Then
                    g.DrawImage(PicLayerCg14_2.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 400), 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
				End If
				If (m_Jiki_No = 3) Then
                    g.DrawImage(PicLayerCg14_3.Image, New Rectangle(New Point(Int(1389 - 6 * (m_GameTime - Suu7001) + 800 + 400), 60), New Size(270, 600)), New Rectangle(New Point(0, 0), New Size(270, 600)), GraphicsUnit.Pixel)
				End If
				
				End Using
			End If
		End If
		
    End Sub

    ''' <summary>
    ''' Selects the text colour by m_Jiki_No: yellow for 1, orange-red for 2 and cyan for 3. The
    ''' same 8500 to 9000 time window is used in all three cases. For any other m_Jiki_No none of
    ''' the three calls runs, so no part of the panel is drawn.
    ''' </summary>
    Sub Draw_Score_Ranking(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Jiki_No = 1) Then DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.Yellow)
        If (m_Jiki_No = 2) Then DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.OrangeRed)
        If (m_Jiki_No = 3) Then DisplayScoreRanking1_1_1(CanvasWork, 8500, 9000, System.Drawing.Color.Cyan)
		
    End Sub
	
    ''' <summary>
    ''' Passes the thank-you picture and the number 8000 to Draw_2DTextCg1_1_1, which does all the
    ''' drawing. Like every caption method here, it is gated on m_Back_No being 1 to 7.
    ''' </summary>
    Public Sub DisplayThankYou1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Call Draw_2DTextCg1_1_1(CanvasWork, PicTx1_ThankYou00.Image, 8000)
        End If
		
    End Sub
	
    ''' <summary>
    ''' Passes the game-clear picture and 7790 to the same Draw_2DTextCg1_1_1 used by the thank-you
    ''' caption.
    ''' </summary>
    Public Sub DisplayGameClear1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Call Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameClear00.Image, 7790)
        End If
		
    End Sub
	
    ''' <summary>
    ''' Passes the warning picture and 5800 to Draw_2DTextCg1_1_1, under the same m_Back_No gate.
    ''' </summary>
    Public Sub DisplayGameWarning1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Call Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameWarning00.Image, 5800)
        End If
		
    End Sub
	
    ''' <summary>
    ''' Unlike the other captions, this one calls Draw_2DTextCg1_1_0 rather than Draw_2DTextCg1_1_1,
    ''' passing the stage picture and 510.
    ''' </summary>
    Public Sub DisplayStageNo1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Call Draw_2DTextCg1_1_0(CanvasWork, PicTx1_StageNo02.Image, 510)
        End If

    End Sub
	
    ''' <summary>
    ''' Passes the game-start picture and 300 to Draw_2DTextCg1_1_1, the smallest number any caption
    ''' here passes.
    ''' </summary>
    Public Sub DisplayGameStart1_1_1(ByVal CanvasWork As System.Drawing.Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            Call Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GameStart00.Image, 300)
        End If

    End Sub
End Class
