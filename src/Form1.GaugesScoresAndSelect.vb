' Draws the heads-up overlays of a frame onto a caller-supplied Bitmap. These are the ship and
' enemy gauges, the three players' scores, the ship-selection picture and a caption image that
' zooms in, holds and zooms out. Every drawing method decides what to draw from shared form state
' such as m_GameTime, m_Jiki_No, m_Back_No and the BonBon counters. None of them writes that
' state. Each opens its own Graphics on the bitmap and releases it before returning, so later
' calls in a frame paint over earlier ones. HiScore123_UpDate is the only method that changes
' state: it lifts each high score to its current score, so calling it before DisplayScore1_1_1
' makes the shown high scores include this frame's scores.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Paints the gauges only once m_GameTime reaches 201, the first tick after the 1..200 caption
    ''' span that Draw_2DTextCg uses when Suu200 is 0, and only while m_Gage_On is 1. The ship block
    ''' depends on m_Jiki_No 1, 2 or 3. The shot, blade and enemy gauges are drawn for any
    ''' m_Jiki_No.
    ''' </summary>
    Public Sub Draw_Gage1_1_1(ByVal CanvasWork As Bitmap)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
        ' Vertical offset added to every y coordinate of the ship life and game time gauges, so
        ' the whole upper block moves down by this many pixels.
        Dim Suu13 As Integer

        If m_GameTime >= 201 Then
            'Rem//****************** Gage 表示 *********************************************************
            If m_Gage_On = 1 Then

                'Rem//**** ch_Jiki1_1_BonBon_Cnt:GageValue  m_GameTime: GageValue ***************************************
                'Rem//**** ch_Jiki1_1_BonBon_Cnt:JikiBladeCircle=18deg ch_Jiki1_1_BonBon_Cnt=20 -> 360deg ***************************************
                'Rem//**** JikiLifegage drawline(from,length) and jikiLifeGage drawCircle(R,cos,sin) ***************************************
                If m_Jiki_No = 1 Then

                    ' The 0 is overwritten two lines below. Changing the second assignment is what
                    ' moves the block.
                    Suu13 = 0
                    'Rem//**************** 自機のLife ゲージ表示(Red.規定値=20) ******************************************************
                    Suu13 = 20

                    ' Fonts, brushes and pens are created per frame and disposed by hand after
                    ' their last Draw call, so each object must stay alive until every call that
                    ' uses it has run.
                    Dim FontJikiLifeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushJikiLifeGage As SolidBrush = New SolidBrush(Color.Yellow)
                    Dim PointJikiLifeGage As System.Drawing.Point = New System.Drawing.Point(130, 50 + Suu13)
                    Dim PenJikiLifeGage22 As System.Drawing.Pen = New System.Drawing.Pen(Color.Yellow, 2) '2toYellow
                    Dim PenJikiLifeGage23 As New Pen(Color.Yellow, 10) 'Yellow - ch_Jiki1_1_BonBon_Cnt Area
                    Dim PenJikiLifeGage24 As Pen = New System.Drawing.Pen(Color.DarkOrange, 16)
                    Dim PenJikiLifeGage25 As Pen = New System.Drawing.Pen(Color.Yellow, 16)

                    ' The three rings share one centre, (70, 80+Suu13): box 15..125 centres at 70,
                    ' box 20..120 at 70, box 30..110 at 70, and the same holds vertically.
                    g.DrawEllipse(PenJikiLifeGage22, 15, 25 + Suu13, 110, 110)
                    g.DrawEllipse(PenJikiLifeGage22, 20, 30 + Suu13, 100, 100)
                    g.DrawEllipse(PenJikiLifeGage23, 30, 40 + Suu13, 80, 80)
                    ' Needle of length 50 from the ring centre. The base angle 4.71238898038469 is
                    ' 3π/2, which points straight up because screen y grows downward. Each count
                    ' adds 18°, so 20 counts make a full turn. Count 0 ends at (70, 50+Suu13), and
                    ' count 5 gives 360°, ending at (120, 80+Suu13), pointing right.
                    g.DrawLine(PenJikiLifeGage22, 70, 80 + Suu13, CSng(70 + 50 * System.Math.Cos(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)), CSng(80 + Suu13 + 50 * System.Math.Sin(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)))
                    g.DrawString("JIKI LIFE", FontJikiLifeGage, BrushJikiLifeGage, PointJikiLifeGage)
                    ' The dark track runs from x=130 to x=250. The bar over it ends at 250 −
                    ' 1.5×count, so count 0 fills it and count 20 ends at 220, covering three
                    ' quarters of the track.
                    g.DrawLine(PenJikiLifeGage24, 130, 80 + Suu13, 250, 80 + Suu13)
                    g.DrawLine(PenJikiLifeGage25, 130, 80 + Suu13, 250 - 1.5F * ch_Jiki1_1_BonBon_Cnt, 80 + Suu13)
                    FontJikiLifeGage.Dispose()
                    BrushJikiLifeGage.Dispose()
                    PenJikiLifeGage22.Dispose()
                    PenJikiLifeGage23.Dispose()
                    PenJikiLifeGage24.Dispose()
                    PenJikiLifeGage25.Dispose()


                    'Rem//**************** ゲームタイムゲージ　表示 *****************************************
                    'Rem//**** m_GameTime: GageValue  PenGameTimeGage(10) ***************************************************
                    'Rem//***********************************************************************************

                    Dim FontGameTimeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeGage As SolidBrush = New SolidBrush(Color.Yellow)
                    ' The game time label sits above its bar at x=330, in the same row as the JIKI
                    ' LIFE label.
                    Dim PointGameTimeGage As System.Drawing.Point = New System.Drawing.Point(330, 50 + Suu13)
                    Dim PenGameTimeGage11 As Pen = New System.Drawing.Pen(Color.DarkOrange, 12) 'DarkOrange
                    Dim PenGameTimeGage12 As Pen = New System.Drawing.Pen(Color.Yellow, 4)

                    g.DrawString("GAME TIME", FontGameTimeGage, BrushGameTimeGage, PointGameTimeGage)
                    ' The track spans 320..650, while the bar below starts 10 px in at 330.
                    g.DrawLine(PenGameTimeGage11, 320, 80 + Suu13, 650, 80 + Suu13)
                    ' The bar grows 0.01 px per tick. At m_GameTime 201 it ends at 332.01, and it
                    ' reaches the track end at 650 when m_GameTime is 32000. Beyond that it
                    ' extends past the track.
                    g.DrawLine(PenGameTimeGage12, 330, 80 + Suu13, 330 + 0.01F * m_GameTime, 80 + Suu13)
                    FontGameTimeGage.Dispose()
                    BrushGameTimeGage.Dispose()
                    PenGameTimeGage11.Dispose()
                    PenGameTimeGage12.Dispose()

                    Dim FontGameTimeProcess As System.Drawing.Font = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeProcess As SolidBrush = New SolidBrush(Color.Yellow)
                    Dim PointGameTimeProcess As System.Drawing.Point = New System.Drawing.Point(330, 90 + Suu13)
                    g.DrawString("PROCESS", FontGameTimeProcess, BrushGameTimeProcess, PointGameTimeProcess)
                    FontGameTimeProcess.Dispose()
                    BrushGameTimeProcess.Dispose()

                End If

                ' Same geometry as ship 1. Only the colours differ, here orange-red with a dark
                ' orange track and a cyan label.
                If m_Jiki_No = 2 Then

                    Suu13 = 0
                    'Rem//**************** 自機のLife ゲージ表示(Red.規定値=20) ******************************************************
                    Suu13 = 20

                    Dim FontJikiLifeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushJikiLifeGage As SolidBrush = New SolidBrush(Color.Cyan)
                    Dim PointJikiLifeGage As System.Drawing.Point = New System.Drawing.Point(130, 50 + Suu13)
                    Dim PenJikiLifeGage22 As System.Drawing.Pen = New System.Drawing.Pen(Color.OrangeRed, 2) 'OrangeRed Red
                    Dim PenJikiLifeGage23 As Pen = New System.Drawing.Pen(Color.OrangeRed, 10) 'ch_Jiki1_1_BonBon_Cnt
                    Dim PenJikiLifeGage24 As Pen = New System.Drawing.Pen(Color.DarkOrange, 16)
                    Dim PenJikiLifeGage25 As Pen = New System.Drawing.Pen(Color.OrangeRed, 16)

                    g.DrawEllipse(PenJikiLifeGage22, 15, 25 + Suu13, 110, 110)
                    g.DrawEllipse(PenJikiLifeGage22, 20, 30 + Suu13, 100, 100)
                    g.DrawEllipse(PenJikiLifeGage23, 30, 40 + Suu13, 80, 80)
                    g.DrawLine(PenJikiLifeGage22, 70, 80 + Suu13, CSng(70 + 50 * System.Math.Cos(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)), CSng(80 + Suu13 + 50 * System.Math.Sin(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)))
                    g.DrawString("JIKI LIFE", FontJikiLifeGage, BrushJikiLifeGage, PointJikiLifeGage)
                    g.DrawLine(PenJikiLifeGage24, 130, 80 + Suu13, 250, 80 + Suu13)
                    g.DrawLine(PenJikiLifeGage25, 130, 80 + Suu13, 250 - 1.5F * ch_Jiki1_1_BonBon_Cnt, 80 + Suu13)
                    FontJikiLifeGage.Dispose()
                    BrushJikiLifeGage.Dispose()
                    PenJikiLifeGage22.Dispose()
                    PenJikiLifeGage23.Dispose()
                    PenJikiLifeGage24.Dispose()
                    PenJikiLifeGage25.Dispose()


                    'Rem//**************** ゲームタイムゲージ　表示 *****************************************
                    'Rem//**** m_GameTime: GageValue  PenGameTimeGage(10) ***************************************************
                    'Rem//***********************************************************************************

                    Dim FontGameTimeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeGage As SolidBrush = New SolidBrush(Color.OrangeRed)

                    Dim PointGameTimeGage As System.Drawing.Point = New System.Drawing.Point(330, 50 + Suu13)
                    Dim PenGameTimeGage11 As Pen = New System.Drawing.Pen(Color.OrangeRed, 12)
                    Dim PenGameTimeGage12 As Pen = New System.Drawing.Pen(Color.Yellow, 4)

                    g.DrawString("GAME TIME", FontGameTimeGage, BrushGameTimeGage, PointGameTimeGage)
                    g.DrawLine(PenGameTimeGage11, 320, 80 + Suu13, 650, 80 + Suu13)
                    g.DrawLine(PenGameTimeGage12, 330, 80 + Suu13, 330 + 0.01F * m_GameTime, 80 + Suu13)
                    FontGameTimeGage.Dispose()
                    BrushGameTimeGage.Dispose()
                    PenGameTimeGage11.Dispose()
                    PenGameTimeGage12.Dispose()

                    Dim FontGameTimeProcess As System.Drawing.Font = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeProcess As SolidBrush = New SolidBrush(Color.OrangeRed)
                    Dim PointGameTimeProcess As System.Drawing.Point = New System.Drawing.Point(330, 90 + Suu13)
                    g.DrawString("PROCESS", FontGameTimeProcess, BrushGameTimeProcess, PointGameTimeProcess)
                    FontGameTimeProcess.Dispose()
                    BrushGameTimeProcess.Dispose()

                End If


                ' Same geometry again, in cyan with a blue life track and a violet game time
                ' track.
                If m_Jiki_No = 3 Then

                    Suu13 = 0
                    'Rem//**************** 自機のLife ゲージ表示(Red.規定値=20) ******************************************************
                    Suu13 = 20

                    Dim FontJikiLifeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushJikiLifeGage As SolidBrush = New SolidBrush(Color.Cyan)

                    Dim PointJikiLifeGage As System.Drawing.Point = New System.Drawing.Point(130, 50 + Suu13)
                    Dim PenJikiLifeGage22 As System.Drawing.Pen = New System.Drawing.Pen(Color.Cyan, 2) 'Cyan
                    Dim PenJikiLifeGage23 As Pen = New System.Drawing.Pen(Color.Cyan, 10) 'ch_Jiki1_1_BonBon_Cnt
                    Dim PenJikiLifeGage24 As Pen = New System.Drawing.Pen(Color.Blue, 16)
                    Dim PenJikiLifeGage25 As Pen = New System.Drawing.Pen(Color.Cyan, 16)

                    g.DrawEllipse(PenJikiLifeGage22, 15, 25 + Suu13, 110, 110)
                    g.DrawEllipse(PenJikiLifeGage22, 20, 30 + Suu13, 100, 100)
                    g.DrawEllipse(PenJikiLifeGage23, 30, 40 + Suu13, 80, 80)
                    g.DrawLine(PenJikiLifeGage22, 70, 80 + Suu13, CSng(70 + 50 * System.Math.Cos(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)), CSng(80 + Suu13 + 50 * System.Math.Sin(4.71238898038469 + 18 * ch_Jiki1_1_BonBon_Cnt * System.Math.PI / 180)))
                    g.DrawString("JIKI LIFE", FontJikiLifeGage, BrushJikiLifeGage, PointJikiLifeGage)
                    g.DrawLine(PenJikiLifeGage24, 130, 80 + Suu13, 250, 80 + Suu13)
                    g.DrawLine(PenJikiLifeGage25, 130, 80 + Suu13, 250 - 1.5F * ch_Jiki1_1_BonBon_Cnt, 80 + Suu13)
                    FontJikiLifeGage.Dispose()
                    BrushJikiLifeGage.Dispose()
                    PenJikiLifeGage22.Dispose()
                    PenJikiLifeGage23.Dispose()
                    PenJikiLifeGage24.Dispose()
                    PenJikiLifeGage25.Dispose()


                    'Rem//**************** ゲームタイムゲージ　表示 *****************************************
                    'Rem//**** m_GameTime: GageValue  PenGameTimeGage(10) ***************************************************
                    'Rem//***********************************************************************************

                    Dim FontGameTimeGage As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeGage As SolidBrush = New SolidBrush(Color.Cyan)
                    Dim PointGameTimeGage As System.Drawing.Point = New System.Drawing.Point(330, 50 + Suu13)
                    Dim PenGameTimeGage11 As Pen = New System.Drawing.Pen(Color.Violet, 12) 'Violet
                    Dim PenGameTimeGage12 As Pen = New System.Drawing.Pen(Color.Cyan, 4) 'Cyan

                    g.DrawString("GAME TIME", FontGameTimeGage, BrushGameTimeGage, PointGameTimeGage)
                    g.DrawLine(PenGameTimeGage11, 320, 80 + Suu13, 650, 80 + Suu13)
                    g.DrawLine(PenGameTimeGage12, 330, 80 + Suu13, 330 + 0.01F * m_GameTime, 80 + Suu13)
                    FontGameTimeGage.Dispose()
                    BrushGameTimeGage.Dispose()
                    PenGameTimeGage11.Dispose()
                    PenGameTimeGage12.Dispose()

                    Dim FontGameTimeProcess As System.Drawing.Font = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
                    Dim BrushGameTimeProcess As SolidBrush = New SolidBrush(Color.Cyan)
                    Dim PointGameTimeProcess As System.Drawing.Point = New System.Drawing.Point(330, 90 + Suu13)
                    g.DrawString("PROCESS", FontGameTimeProcess, BrushGameTimeProcess, PointGameTimeProcess)
                    FontGameTimeProcess.Dispose()
                    BrushGameTimeProcess.Dispose()

                End If

                'Rem//************* 自機LifeGage END ********************************************************
                Dim FontGageJiki As System.Drawing.Font = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
                Dim BrushGageJiki As SolidBrush = New SolidBrush(Color.Yellow)
                Dim PointGageJiki As System.Drawing.Point = New System.Drawing.Point(200, 650)
                Dim PenGageJiki11 As System.Drawing.Pen = New System.Drawing.Pen(Color.Red, 16)
                Dim PenGageJiki12 As System.Drawing.Pen = New System.Drawing.Pen(Color.Yellow, 16)
                ' VB Str puts a leading space before a non-negative number, so the text reads
                ' "SHOT :  n" with two spaces.
                g.DrawString("SHOT : " & Str(ch_Jiki1_1_Shot1_1_Py_St), FontGageJiki, BrushGageJiki, PointGageJiki)
                g.DrawLine(PenGageJiki11, 200, 680, 396, 680)
                ' The bar grows 2 px per unit from x=200. The red track ends at 396, so a value of
                ' 98 fills it exactly.
                g.DrawLine(PenGageJiki12, 200, 680, 200 + 2 * ch_Jiki1_1_Shot1_1_Py_St, 680)
                FontGageJiki.Dispose()
                BrushGageJiki.Dispose()
                PenGageJiki11.Dispose()
                PenGageJiki12.Dispose()

                Dim FontGageJikiLife As System.Drawing.Font = New System.Drawing.Font("Geneva", 10, System.Drawing.FontStyle.Bold)
                Dim BrushGageJikiLife As SolidBrush = New SolidBrush(Color.Yellow)
                Dim PointGageJikiLife As System.Drawing.Point = New System.Drawing.Point(470, 650)
                Dim PenGageJikiLife11 As System.Drawing.Pen = New System.Drawing.Pen(Color.Magenta, 16)
                Dim PenGageJikiLife12 As System.Drawing.Pen = New System.Drawing.Pen(Color.Yellow, 16)
                ' The label shows the raw counter that also drives the needle and life bar above.
                g.DrawString("BladeCircle : " & Str(ch_Jiki1_1_BonBon_Cnt), FontGageJikiLife, BrushGageJikiLife, PointGageJikiLife)
                g.DrawLine(PenGageJikiLife11, 470, 680, 590, 680)

                ' The blade bar rises then falls. For 0..10 it grows 12 px per count, reaching 590
                ' at 10, the track end.
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
                    g.DrawLine(PenGageJikiLife12, 470, 680, 470 + 12 * ch_Jiki1_1_BonBon_Cnt, 680)
                End If
                ' For 11..20 it shrinks from 590 at 11 to 482 at 20. For example, count 15 gives
                ' 590 − 48 = 542. Counts outside 0..20 leave only the magenta track.
                If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 20 Then
                    g.DrawLine(PenGageJikiLife12, 470, 680, 590 - 12 * (ch_Jiki1_1_BonBon_Cnt - 11), 680)
                End If
                FontGageJikiLife.Dispose()
                BrushGageJikiLife.Dispose()
                PenGageJikiLife11.Dispose()
                PenGageJikiLife12.Dispose()
                'Rem//*****************************************************************************

                Dim Suu14 As Integer

                'Rem//********** Teki1_1 *************************************************************
                Dim FontGageTeki As System.Drawing.Font = New System.Drawing.Font("Geneva", 12, System.Drawing.FontStyle.Bold)
                Dim BrushGageTeki As SolidBrush = New SolidBrush(Color.Yellow)
                ' The label sits above the enemy gauge, which starts at x=1000.
                Dim PointGageTeki As System.Drawing.Point = New System.Drawing.Point(1000, 650)
                Dim PenGageTeki12 As System.Drawing.Pen = New System.Drawing.Pen(Color.Red, 24)
                Dim PenGageTeki13 As System.Drawing.Pen = New System.Drawing.Pen(Color.Magenta, 16)

                'RED AreaSet
                g.DrawLine(PenGageTeki12, 990, 680, 1190, 680)
                ' The loop is inclusive, so ch_Teki1_1_BonBon_Cnt needs at least ch_Teki1_1_MAX+1
                ' elements. The label is redrawn at the same point on every pass. Every enemy's
                ' bar starts at x=1000, so they overlap and the longest one shows.
                For Suu14 = 0 To ch_Teki1_1_MAX
                    g.DrawString("BAKUHATU", FontGageTeki, BrushGageTeki, PointGageTeki)

                    ' Same rise-and-fall shape as the blade gauge, at 18 px per count. 0..10
                    ' reaches 1180 at 10.
                    If ch_Teki1_1_BonBon_Cnt(Suu14) >= 0 And ch_Teki1_1_BonBon_Cnt(Suu14) <= 10 Then
                        g.DrawLine(PenGageTeki13, 1000, 680, 1000 + 18 * ch_Teki1_1_BonBon_Cnt(Suu14), 680)
                    End If
                    ' 11..20 falls from 1180 at 11 to 1018 at 20.
                    If ch_Teki1_1_BonBon_Cnt(Suu14) >= 11 And ch_Teki1_1_BonBon_Cnt(Suu14) <= 20 Then
                        g.DrawLine(PenGageTeki13, 1000, 680, 1180 - 18 * (ch_Teki1_1_BonBon_Cnt(Suu14) - 11), 680)
                    End If
                Next Suu14
                FontGageTeki.Dispose()
                BrushGageTeki.Dispose()
                PenGageTeki12.Dispose()
                PenGageTeki13.Dispose()

            End If
        End If

        End Using
    End Sub
    'ch_BonBon_MAXは20固定にして、６０度円へのジェネレート数をコントロールする。
    'BonBon_Time20程度


    Public Sub HiScore123_UpDate()

        ' Only a strictly higher score replaces the high score. Ties and lower scores leave it
        ' unchanged, and each player is checked independently.
        If m_Score_p1 > m_HiScore_p1 Then
            m_HiScore_p1 = m_Score_p1
        End If
        If m_Score_p2 > m_HiScore_p2 Then
            m_HiScore_p2 = m_Score_p2
        End If
        If m_Score_p3 > m_HiScore_p3 Then
            m_HiScore_p3 = m_Score_p3
        End If

    End Sub
    ''' <summary>
    ''' Scores appear only while m_Score_On is 1, m_Back_No is 1..7 and m_GameTime is at least 201.
    ''' Back number 0 is the selection screen handled by DisplayJikiSelect1_1_1.
    ''' </summary>
    Public Sub DisplayScore1_1_1(ByVal CanvasWork As Bitmap)
        Using g As Graphics = Graphics.FromImage(CanvasWork)

        If m_Score_On = 1 Then


            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If m_GameTime >= 201 Then
                    'Rem//****************** Score 表示 *********************************************************
                    Dim FontScore1P As System.Drawing.Font = New System.Drawing.Font("Geneva", 6, System.Drawing.FontStyle.Bold)
                    Dim BrushScore1P As SolidBrush = New SolidBrush(Color.Yellow)
                    ' Players sit in three columns at x = 52, 252 and 452. Each column shows its
                    ' score at y=13 and its high score at y=22.
                    Dim PointScore1P As System.Drawing.Point = New System.Drawing.Point(52, 13)
                    g.DrawString("1P SCORE : " & Str(m_Score_p1), FontScore1P, BrushScore1P, PointScore1P)

                    Dim BrushHiScore1P As SolidBrush = New SolidBrush(Color.Yellow)
                    Dim PointHiScore As System.Drawing.Point = New System.Drawing.Point(52, 22)
                    ' The value shown is whatever m_HiScore_p1 holds now. It includes this frame's
                    ' score only if HiScore123_UpDate has already run.
                    g.DrawString("1P HISCORE : " & Str(m_HiScore_p1), FontScore1P, BrushHiScore1P, PointHiScore)
                    BrushHiScore1P.Dispose()

                    Dim BrushScore2P As SolidBrush = New SolidBrush(Color.OrangeRed)
                    Dim PointScore2P As System.Drawing.Point = New System.Drawing.Point(252, 13)
                    g.DrawString("2P SCORE : " & Str(m_Score_p2), FontScore1P, BrushScore2P, PointScore2P)
                    BrushScore2P.Dispose()

                    Dim BrushHiScore2P As SolidBrush = New SolidBrush(Color.OrangeRed)
                    Dim PointHiScore2P As System.Drawing.Point = New System.Drawing.Point(252, 22)
                    g.DrawString("2P HISCORE : " & Str(m_HiScore_p2), FontScore1P, BrushHiScore2P, PointHiScore2P)
                    BrushHiScore2P.Dispose()


                    Dim BrushScore3P As SolidBrush = New SolidBrush(Color.Cyan)
                    Dim PointScore3P As System.Drawing.Point = New System.Drawing.Point(452, 13)
                    g.DrawString("3P SCORE : " & Str(m_Score_p3), FontScore1P, BrushScore3P, PointScore3P)
                    BrushScore3P.Dispose()

                    Dim BrushHiScore3P As SolidBrush = New SolidBrush(Color.Cyan)
                    Dim PointHiScore3P As System.Drawing.Point = New System.Drawing.Point(452, 22)
                    g.DrawString("3P HISCORE : " & Str(m_HiScore_p3), FontScore1P, BrushHiScore3P, PointHiScore3P)
                    ' The font and the first brush were used by several strings above, so they are
                    ' released here at the end with the last brush.
                    FontScore1P.Dispose()
                    BrushScore1P.Dispose()
                    BrushHiScore3P.Dispose()

                End If
            End If

        End If

        End Using
    End Sub
    ''' <summary>
    ''' Shows the full-screen ship picture only on back number 0 and only while m_GameTime is
    ''' between −1200 and −800 inclusive, a span before the game clock reaches zero. The Graphics is
    ''' created only inside that window.
    ''' </summary>
    Public Sub DisplayJikiSelect1_1_1(ByVal CanvasWork As Bitmap)
        If m_Back_No = 0 Then
            If m_GameTime >= -1200 And m_GameTime <= -800 Then
                Using g As Graphics = Graphics.FromImage(CanvasWork)
                If m_Jiki_No = 1 Then
                    ' The picture is stretched to B1280 × B720 from the top-left corner. An
                    ' m_Jiki_No other than 1, 2 or 3 draws nothing.
                    g.DrawImage(PicJikiSelect1_0.Image, 0, 0, B1280, B720)
                End If
                If m_Jiki_No = 2 Then
                    g.DrawImage(PicJikiSelect1_1.Image, 0, 0, B1280, B720)
                End If
                If m_Jiki_No = 3 Then
                    g.DrawImage(PicJikiSelect1_2.Image, 0, 0, B1280, B720)
                End If
                End Using
            End If
        End If
    End Sub
    ''*********************************************************


    Public Sub Draw_2DTextCg1_1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)

        'Rem//***** m_GameTimeは　GameStart後のTimerとする  *****************************
        'Rem//***************************************************************************************************************************************


        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then

            'Rem //*******拡大イメージ表示************************
            Dim myMatrix2 As New System.Drawing.Drawing2D.Matrix
            ' A rotation of 0° is the identity. This zoom therefore matches Draw_2DTextCg1_1_1
            ' without the spin.
            myMatrix2.RotateAt(0, New Point(B1280 / 2, B720 / 2))
            ' With evaluates Graphics.FromImage(CanvasWork) once. Transform and DrawImage
            ' therefore act on the same Graphics. Splitting them into separate FromImage calls
            ' would draw without the matrix.
            With Graphics.FromImage(CanvasWork)
                .Transform = myMatrix2
                ' Let t = m_GameTime − (1+Suu200), running 0..35. The rectangle is 11.1t wide and
                ' 5.5t high, and its left and top edges move by half those amounts, so it stays
                ' centred on (640, 360). At t=35 it is 388.5 × 192.5 at (445.75, 263.75), close to
                ' the 400 × 200 hold rectangle that follows.
                .DrawImage(ImageCg, 640 - 5.55F * (m_GameTime - (1 + Suu200)), 360 - 2.75F * (m_GameTime - (1 + Suu200)), 11.1F * (m_GameTime - (1 + Suu200)), 5.5F * (m_GameTime - (1 + Suu200)))
                ' The Graphics made by the With expression is not inside a Using, so this call is
                ' what releases it.
                .Dispose()
            End With
            myMatrix2.Dispose()
            'Rem///*****拡大イメージエンド***************************************
        End If

        ' The hold phase runs from tick 37 to 163 after Suu200. Suu200 shifts the whole 200-tick
        ' sequence: with Suu200 = 1000, zoom-in is 1001..1036, hold 1037..1163 and shrink
        ' 1164..1200.
        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then
            Using g As Graphics = Graphics.FromImage(CanvasWork)
            ' 400 × 200 at (440, 260) is centred on (640, 360), the same centre as both zoom
            ' phases.
            g.DrawImage(ImageCg, 440, 260, 400, 200)
            End Using
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            'Rem //*******縮小イメージ表示************************
            Dim myMatrix2 As New System.Drawing.Drawing2D.Matrix
            myMatrix2.RotateAt(0, New Point(B1280 / 2, B720 / 2))
            With Graphics.FromImage(CanvasWork)
                .Transform = myMatrix2
                ' Let t = m_GameTime − (164+Suu200), running 0..36. Width and height shrink by
                ' 11.1t and 5.5t while the corner moves by half, keeping the centre at (640, 360).
                ' At t=36 the image is 0.4 × 2 px.
                .DrawImage(ImageCg, 440 + 5.55F * (m_GameTime - (164 + Suu200)), 260 + 2.75F * (m_GameTime - (164 + Suu200)), 400 - 11.1F * (m_GameTime - (164 + Suu200)), 200 - 5.5F * (m_GameTime - (164 + Suu200)))
                .Dispose()
            End With
            myMatrix2.Dispose()
            'Rem///*****縮小イメージエンド***************************************
        End If

    End Sub

    ''' <summary>
    ''' Same three-phase sequence as Draw_2DTextCg1_1_0, but the image spins while it zooms in and
    ''' while it zooms out.
    ''' </summary>
    Public Sub Draw_2DTextCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg As Image, ByVal Suu200 As Integer)

        'Rem//***** m_GameTimeは　GameStart後のTimerとする  *****************************
        'Rem//***************************************************************************************************************************************


        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then

            'Rem //*******回転付き拡大イメージ表示************************
            Dim myMatrix2 As New System.Drawing.Drawing2D.Matrix
            ' Turns 10° per tick about (B1280/2, B720/2). The image stays centred while spinning
            ' only if that point is (640, 360), the centre of the drawn rectangle. At t=35 the
            ' angle is 350°, so the unrotated hold at the next tick continues the 10° step.
            myMatrix2.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(B1280 / 2, B720 / 2))
            With Graphics.FromImage(CanvasWork)
                .Transform = myMatrix2
                .DrawImage(ImageCg, 640 - 5.55F * (m_GameTime - (1 + Suu200)), 360 - 2.75F * (m_GameTime - (1 + Suu200)), 11.1F * (m_GameTime - (1 + Suu200)), 5.5F * (m_GameTime - (1 + Suu200)))
                .Dispose()
            End With
            myMatrix2.Dispose()
            'Rem///*****回転付き拡大イメージエンド***************************************
        End If

        If m_GameTime >= 37 + Suu200 And m_GameTime <= 163 + Suu200 Then
            ' The hold phase has no transform, so the image is upright and matches both spin
            ' phases at their ends.
            Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(ImageCg, 440, 260, 400, 200)
            End Using
        End If

        If m_GameTime >= 164 + Suu200 And m_GameTime <= 200 + Suu200 Then
            'Rem //*******回転付き縮小イメージ表示************************
            Dim myMatrix2 As New System.Drawing.Drawing2D.Matrix
            ' Turns −10° per tick, reaching −360° at t=36, a full turn the other way. The
            ' shrinking image therefore finishes upright.
            myMatrix2.RotateAt(-10 * (m_GameTime - (164 + Suu200)), New Point(B1280 / 2, B720 / 2))
            With Graphics.FromImage(CanvasWork)
                .Transform = myMatrix2
                ' Uses the same shrinking rectangle as Draw_2DTextCg1_1_0, so both methods end at
                ' the same point and size.
                .DrawImage(ImageCg, 440 + 5.55F * (m_GameTime - (164 + Suu200)), 260 + 2.75F * (m_GameTime - (164 + Suu200)), 400 - 11.1F * (m_GameTime - (164 + Suu200)), 200 - 5.5F * (m_GameTime - (164 + Suu200)))
                .Dispose()
            End With
            myMatrix2.Dispose()
            'Rem///*****回転付き縮小イメージエンド***************************************
        End If

    End Sub

End Class
