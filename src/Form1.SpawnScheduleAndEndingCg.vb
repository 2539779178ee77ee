' Schedules stage enemy spawns against the shared frame counter m_GameTime, and draws the ending
' CG transitions and staff-roll images onto a caller-supplied bitmap. The spawn and ending methods
' act only while m_Back_No is between 1 and 7. DisplayText_CdCg01 splits frames 9001 to 10600 into
' 200-frame windows. It passes each window to DisplayCdCg1_1_1 or Draw_2DTextCg1_1_1, offset by
' the frame just before the window, so each helper sees a local timeline running from 1 to 200.
' The staff-roll methods depend on m_Kz_Staff_Roll_On and on the scroll position
' ch_StaffRoll1_1_Px/Py.
Partial Public Class Form1
    Inherits Form

#Region "Define Const"


#End Region


#Region "Back_Image_Work 04_11"

#End Region


    ''' <summary>
    ''' Comparisons bind tighter than And, so the gate reads m_Back_No &gt;= 1 And (m_Back_No &lt;=
    ''' 7) = True. This table matches PutEnemyRoll01 with Suu0 = 0, but it is a separate copy, so an
    ''' edit to one must be repeated in the other.
    ''' </summary>
    Public Sub PutGameNo01()
        '22_01
        If m_Back_No >= 1 And m_Back_No <= 7 = True Then

            ' Each test is an exact equality, so a spawn fires on one frame only, and a counter
            ' that skips that value never spawns it. The arguments are slot, x, y and two values
            ' passed through; this first wave uses 8, 8 at x = 1380.
            If m_GameTime = 601 Then PutTeki1_1p(0, 1380, 345, 8, 8)
            If m_GameTime = 651 Then PutTeki1_1p(1, 1380, 145, 8, 8)
            If m_GameTime = 661 Then PutTeki1_1p(2, 1380, 545, 8, 8)
            If m_GameTime = 710 Then PutTeki1_1p(3, 1380, 345, 8, 8)
            If m_GameTime = 760 Then PutTeki1_1p(4, 1380, 185, 8, 8)
            If m_GameTime = 770 Then PutTeki1_1p(5, 1380, 505, 8, 8)
            If m_GameTime = 820 Then PutTeki1_1p(6, 1380, 365, 8, 8)
            If m_GameTime = 870 Then PutTeki1_1p(7, 1380, 345, 8, 8)
            If m_GameTime = 920 Then PutTeki1_1p(8, 1380, 185, 8, 8)
            If m_GameTime = 930 Then PutTeki1_1p(9, 1380, 505, 8, 8)
            If m_GameTime = 980 Then PutTeki1_1p(10, 1380, 365, 8, 8)
            If m_GameTime = 990 Then PutTeki1_1p(11, 1380, 325, 8, 8)
            If m_GameTime = 1040 Then PutTeki1_1p(12, 1380, 345, 8, 8)
            If m_GameTime = 1090 Then PutTeki1_1p(13, 1380, 175, 8, 8)
            If m_GameTime = 1100 Then PutTeki1_1p(14, 1380, 515, 8, 8)
            If m_GameTime = 1150 Then PutTeki1_1p(15, 1380, 545, 8, 8)
            If m_GameTime = 1160 Then PutTeki1_1p(16, 1380, 145, 8, 8)
            If m_GameTime = 1210 Then PutTeki1_1p(17, 1380, 325, 8, 8)

            ' Later waves pass 6, 2 and start further right (x plus 140 to 620). Pairs spawned on
            ' the same frame sit symmetrically about y = 345, for example y = 115 and 575 at frame
            ' 1310.
            If m_GameTime = 1290 Then PutTeki1_1p(18, 1380 + 380, 345, 6, 2)
            If m_GameTime = 1310 Then PutTeki1_1p(19, 1380 + 140, 345 - 230, 6, 2)
            If m_GameTime = 1310 Then PutTeki1_1p(20, 1380 + 140, 345 + 230, 6, 2)
            If m_GameTime = 1630 Then PutTeki1_1p(21, 1380 + 240, 345, 6, 2)
            If m_GameTime = 1960 Then PutTeki1_1p(22, 1380 + 240, 345 - 220, 6, 2)
            ' This slot is the constant ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and slot 24 is filled at
            ' frame 2820 after slots 25 to 28, so slot numbers do not follow frame order.
            If m_GameTime = 2290 Then PutTeki1_1p(ch_Teki1_1_Bkf1_1_Hn1_1_MAX, 1380 + 240, 345 - 10, 6, 2)

            If m_GameTime = 2680 Then PutTeki1_1p(25, 1380 + 140, 345 - 180, 6, 2)
            If m_GameTime = 2680 Then PutTeki1_1p(26, 1380 + 140, 345 + 180, 6, 2)
            'xx_3
            If m_GameTime = 2740 Then PutTeki1_1p(27, 1380 + 140, 345 - 270, 6, 2)
            If m_GameTime = 2740 Then PutTeki1_1p(28, 1380 + 140, 345 + 270, 6, 2)
            '-----
            If m_GameTime = 2820 Then PutTeki1_1p(24, 1380 + 380, 345, 6, 2)

            If m_GameTime = 3400 Then PutTeki1_1p(29, 1380 + 620, 345, 6, 2)
            If m_GameTime = 4000 Then PutTeki1_1p(30, 1380 + 620, 345 - 100, 6, 2)
            If m_GameTime = 4600 Then PutTeki1_1p(31, 1380 + 620, 345 - 50, 6, 2)
            If m_GameTime = 5200 Then PutTeki1_1p(32, 1380 + 620, 345 - 20, 6, 2)
            '-----
            If m_GameTime = 5600 Then PutTeki1_1p(34, 1380 + 140, 345 - 180, 6, 2)
            If m_GameTime = 5600 Then PutTeki1_1p(35, 1380 + 140, 345 + 180, 6, 2)

            If m_GameTime = 5680 Then PutTeki1_1p(36, 1380 + 140, 345 - 270, 6, 2)
            If m_GameTime = 5680 Then PutTeki1_1p(37, 1380 + 140, 345 + 270, 6, 2)
            '--------------
            If m_GameTime = 5760 Then PutTeki1_1p(33, 1380 + 580, 345 - 110, 6, 2)

            '-----------------
            If m_GameTime = 6100 Then PutTeki1_1p(ch_Teki1_1_MAX, 1380 + 700, 345, 3, 2)

        End If
    End Sub

    ''' <summary>
    ''' Shifts the whole PutGameNo01 schedule by Suu0. For example, Suu0 = 1000 spawns the first
    ''' enemy at frame 1601 and the last at frame 7100.
    ''' </summary>
    Public Sub PutEnemyRoll01(ByVal Suu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 = True Then


            If m_GameTime = 601 + Suu0 Then PutTeki1_1p(0, 1380, 345, 8, 8)
            If m_GameTime = 651 + Suu0 Then PutTeki1_1p(1, 1380, 145, 8, 8)
            If m_GameTime = 661 + Suu0 Then PutTeki1_1p(2, 1380, 545, 8, 8)
            If m_GameTime = 710 + Suu0 Then PutTeki1_1p(3, 1380, 345, 8, 8)
            If m_GameTime = 760 + Suu0 Then PutTeki1_1p(4, 1380, 185, 8, 8)
            If m_GameTime = 770 + Suu0 Then PutTeki1_1p(5, 1380, 505, 8, 8)
            If m_GameTime = 820 + Suu0 Then PutTeki1_1p(6, 1380, 365, 8, 8)
            If m_GameTime = 870 + Suu0 Then PutTeki1_1p(7, 1380, 345, 8, 8)
            If m_GameTime = 920 + Suu0 Then PutTeki1_1p(8, 1380, 185, 8, 8)
            If m_GameTime = 930 + Suu0 Then PutTeki1_1p(9, 1380, 505, 8, 8)
            If m_GameTime = 980 + Suu0 Then PutTeki1_1p(10, 1380, 365, 8, 8)
            If m_GameTime = 990 + Suu0 Then PutTeki1_1p(11, 1380, 325, 8, 8)
            If m_GameTime = 1040 + Suu0 Then PutTeki1_1p(12, 1380, 345, 8, 8)
            If m_GameTime = 1090 + Suu0 Then PutTeki1_1p(13, 1380, 175, 8, 8)
            If m_GameTime = 1100 + Suu0 Then PutTeki1_1p(14, 1380, 515, 8, 8)
            If m_GameTime = 1150 + Suu0 Then PutTeki1_1p(15, 1380, 545, 8, 8)
            If m_GameTime = 1160 + Suu0 Then PutTeki1_1p(16, 1380, 145, 8, 8)
            If m_GameTime = 1210 + Suu0 Then PutTeki1_1p(17, 1380, 325, 8, 8)


            If m_GameTime = 1290 + Suu0 Then PutTeki1_1p(18, 1380 + 380, 345, 6, 2)
            If m_GameTime = 1310 + Suu0 Then PutTeki1_1p(19, 1380 + 140, 345 - 230, 6, 2)
            If m_GameTime = 1310 + Suu0 Then PutTeki1_1p(20, 1380 + 140, 345 + 230, 6, 2)
            If m_GameTime = 1630 + Suu0 Then PutTeki1_1p(21, 1380 + 240, 345, 6, 2)
            If m_GameTime = 1960 + Suu0 Then PutTeki1_1p(22, 1380 + 240, 345 - 220, 6, 2)
            If m_GameTime = 2290 + Suu0 Then PutTeki1_1p(ch_Teki1_1_Bkf1_1_Hn1_1_MAX, 1380 + 240, 345 - 10, 6, 2)


            If m_GameTime = 2680 + Suu0 Then PutTeki1_1p(25, 1380 + 140, 345 - 180, 6, 2)
            If m_GameTime = 2680 + Suu0 Then PutTeki1_1p(26, 1380 + 140, 345 + 180, 6, 2)

            'xx_3
            If m_GameTime = 2740 + Suu0 Then PutTeki1_1p(27, 1380 + 140, 345 - 270, 6, 2)
            If m_GameTime = 2740 + Suu0 Then PutTeki1_1p(28, 1380 + 140, 345 + 270, 6, 2)


            If m_GameTime = 2820 + Suu0 Then PutTeki1_1p(24, 1380 + 380, 345, 6, 2)

            If m_GameTime = 3400 + Suu0 Then PutTeki1_1p(29, 1380 + 620, 345, 6, 2)
            If m_GameTime = 4000 + Suu0 Then PutTeki1_1p(30, 1380 + 620, 345 - 100, 6, 2)
            If m_GameTime = 4600 + Suu0 Then PutTeki1_1p(31, 1380 + 620, 345 - 50, 6, 2)
            '-----
            If m_GameTime = 5200 + Suu0 Then PutTeki1_1p(32, 1380 + 620, 345 - 20, 6, 2)
            '-----
            If m_GameTime = 5600 + Suu0 Then PutTeki1_1p(34, 1380 + 140, 345 - 180, 6, 2)
            If m_GameTime = 5600 + Suu0 Then PutTeki1_1p(35, 1380 + 140, 345 + 180, 6, 2)
            If m_GameTime = 5680 + Suu0 Then PutTeki1_1p(36, 1380 + 140, 345 - 270, 6, 2)
            If m_GameTime = 5680 + Suu0 Then PutTeki1_1p(37, 1380 + 140, 345 + 270, 6, 2)
            '-----
            If m_GameTime = 5760 + Suu0 Then PutTeki1_1p(33, 1380 + 580, 345 - 110, 6, 2)
            '-----
            If m_GameTime = 6100 + Suu0 Then PutTeki1_1p(ch_Teki1_1_MAX, 1380 + 700, 345, 3, 2)

        End If
    End Sub


    ''' <summary>
    ''' Plays one transition on t = m_GameTime - Suu200. ImageCg1 spins in while growing (t 1 to
    ''' 36), holds (37 to 50), then slides off (51 to 70) in the direction chosen by M_St,
    ''' uncovering ImageCg2. ImageCg2 holds until t = 164, then spins out and shrinks until t = 200.
    ''' ImageCg2 is drawn first, so ImageCg1 lands on top where both are active.
    ''' </summary>
    Public Sub DisplayCdCg1_1_1(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image, ByVal ImageCg2 As Image, ByVal Suu200 As Integer, ByVal M_St As Integer)

        ' The 600 by 600 rectangle at (340, 60) is centred on (640, 360), the pivot of both
        ' rotations.
        If m_GameTime >= 1 + 36 + Suu200 And m_GameTime <= 37 + 127 + Suu200 Then

            Dim g2 As Graphics
            g2 = Graphics.FromImage(CanvasWork)
            g2.DrawImage(ImageCg2, 340, 60, 600, 600)
            g2.Dispose()

        End If

        ' At t = 164 this block and the static one both draw, and they coincide because k = 0
        ' means no rotation and full size. At t = 182 (k = 18) the image is turned -180 degrees
        ' and is 301 px square at (489, 209), still centred on the pivot; at t = 200 it is about 2
        ' px wide.
        If m_GameTime >= 37 + 127 + Suu200 And m_GameTime <= 37 + 163 + Suu200 Then

            Dim g5 As Graphics
            Dim mt5 As New System.Drawing.Drawing2D.Matrix()
            mt5.RotateAt(-10 * (m_GameTime - (37 + 127 + Suu200)), New Point(320 * 2, 180 * 2))


            g5 = Graphics.FromImage(CanvasWork)
            g5.Transform = mt5

            g5.DrawImage(ImageCg2, CInt(340 + 8.3 * (m_GameTime - (37 + 127 + Suu200))), CInt(60 + 8.3 * (m_GameTime - (37 + 127 + Suu200))), CInt(600 - 16.6 * (m_GameTime - (37 + 127 + Suu200))), CInt(600 - 16.6 * (m_GameTime - (37 + 127 + Suu200))))
            g5.Dispose()
            mt5.Dispose()


        End If

        ' With k = t - 1, the image is 16.6k px square at (640 - 8.3k, 360 - 8.3k), so its centre
        ' stays on the pivot. At t = 36 (k = 35) it is 581 px and turned 350 degrees, one step
        ' short of the 600 px unrotated hold that follows.
        If m_GameTime >= 1 + Suu200 And m_GameTime <= 36 + Suu200 Then

            Dim g4 As Graphics
            Dim mt4 As New System.Drawing.Drawing2D.Matrix()
            mt4.RotateAt(10 * (m_GameTime - (1 + Suu200)), New Point(320 * 2, 180 * 2))
            g4 = Graphics.FromImage(CanvasWork)
            g4.Transform = mt4

            g4.DrawImage(ImageCg1, CInt(640 - 8.3 * (m_GameTime - (1 + Suu200))), CInt(360 - 8.3 * (m_GameTime - (1 + Suu200))), CInt(16.6 * (m_GameTime - (1 + Suu200))), CInt(16.6 * (m_GameTime - (1 + Suu200))))
            g4.Dispose()
            mt4.Dispose()

        End If

        If m_GameTime >= 37 + Suu200 And m_GameTime <= 50 + Suu200 Then

            Dim g1 As Graphics
            g1 = Graphics.FromImage(CanvasWork)
            g1.DrawImage(ImageCg1, 340, 60, 600, 600)
            g1.Dispose()

        End If

        ' M_St 0 slides left and 2 slides right at 70 px per frame; 1 slides up and 3 slides down
        ' at 50 px per frame. By t = 70 (k = 19) a left slide has reached x = -990. Any other M_St
        ' value draws nothing here.
        If m_GameTime >= 51 + Suu200 And m_GameTime <= 70 + Suu200 Then

            If M_St = 0 Then
                Dim g1 As Graphics
                g1 = Graphics.FromImage(CanvasWork)
                g1.DrawImage(ImageCg1, 340 - 70 * (m_GameTime - (51 + Suu200)), 60, 600, 600)
                g1.Dispose()
            End If

            If M_St = 1 Then
                Dim g1 As Graphics
                g1 = Graphics.FromImage(CanvasWork)
                g1.DrawImage(ImageCg1, 340, 60 - 50 * (m_GameTime - (51 + Suu200)), 600, 600)
                g1.Dispose()
            End If

            If M_St = 2 Then
                Dim g1 As Graphics
                g1 = Graphics.FromImage(CanvasWork)
                g1.DrawImage(ImageCg1, 340 + 70 * (m_GameTime - (51 + Suu200)), 60, 600, 600)
                g1.Dispose()
            End If

            If M_St = 3 Then
                Dim g1 As Graphics
                g1 = Graphics.FromImage(CanvasWork)
                g1.DrawImage(ImageCg1, 340, 60 + 50 * (m_GameTime - (51 + Suu200)), 600, 600)
                g1.Dispose()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Shows a text card first, then six CG transitions, then a closing text card. For example,
    ''' frames 9201 to 9400 pass 9200, so the helper runs its full 1 to 200 timeline exactly once.
    ''' </summary>
    Public Sub DisplayText_CdCg01(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 = True Then
            If m_GameTime >= 9001 And m_GameTime <= 10600 Then


            End If

            If m_GameTime >= 9001 And m_GameTime <= 9200 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CdCg00.Image, 9000)
            End If


            If m_GameTime >= 9201 And m_GameTime <= 9400 Then
                ' The slide direction cycles 0, 1, 2, 3, 0, 1 across the six transitions. The
                ' first image spins in and slides away; the second is uncovered and then spun out.
                DisplayCdCg1_1_1(CanvasWork, PicCdCg00.Image, PicCdCg03.Image, 9200, 0)
            End If
            If m_GameTime >= 9401 And m_GameTime <= 9600 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg02.Image, PicCdCg01.Image, 9400, 1)
            End If
            If m_GameTime >= 9601 And m_GameTime <= 9800 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg04.Image, PicCdCg07.Image, 9600, 2)
            End If
            If m_GameTime >= 9801 And m_GameTime <= 10000 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg06.Image, PicCdCg05.Image, 9800, 3)
            End If
            If m_GameTime >= 10001 And m_GameTime <= 10200 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg08.Image, PicCdCg11.Image, 10000, 0)
            End If
            If m_GameTime >= 10201 And m_GameTime <= 10400 Then
                DisplayCdCg1_1_1(CanvasWork, PicCdCg10.Image, PicCdCg09.Image, 10200, 1)
            End If

            If m_GameTime >= 10401 And m_GameTime <= 10600 Then
                Draw_2DTextCg1_1_1(CanvasWork, PicTx1_EndCd00.Image, 10400)
            End If

        End If

    End Sub



#Region "Draw_Name"
    ''' <summary>
    ''' Draws ImageCg1 as 13 copies spaced 160 px apart downward from ch_StaffRoll1_1_Py. A copy
    ''' whose row y = Py + 160·aa lies within 160 to 320 shakes by Next(20) - Next(20), a new offset
    ''' from -19 to 19 on each axis every call, and is drawn at 360 by 120. The other copies are
    ''' steady at 422 by 114. The offsets are x - 174 and y - 45.
    ''' </summary>
    Public Sub Draw_Kz_Stf1_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then
            Dim Randam1 As System.Random = New System.Random()

            For aa As Integer = 0 To 12 Step 1
                ' This is the row test rearranged. For example, Py = -200 shakes only aa = 3,
                ' whose row y is 280. Both ends are inclusive and rows are 160 apart, so a row at
                ' 320 and the row above it at 160 shake together.
                If ch_StaffRoll1_1_Py >= 160 - 160 * aa And ch_StaffRoll1_1_Py <= 320 - 160 * aa Then
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)
                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 + 34 + Randam1.Next(20) - Randam1.Next(20), CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6 + 3 + Randam1.Next(20) - Randam1.Next(20)), 360, 120)
                    g1.Dispose()
                Else
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)


                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 31 + 34, CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6 + 3), 422, 114)
                    g1.Dispose()
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Uses the same 13-row roll as Draw_Kz_Stf1_0, but both shaken and steady copies are 360 by
    ''' 120, placed at x - 177 and y - 48.
    ''' </summary>
    Public Sub Draw_Kz_Stf2_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then
            Dim Randam1 As System.Random = New System.Random()

            For aa As Integer = 0 To 12 Step 1
                If ch_StaffRoll1_1_Py >= 160 - 160 * aa And ch_StaffRoll1_1_Py <= 320 - 160 * aa Then
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)
                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 + Randam1.Next(20) - Randam1.Next(20), CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6 + Randam1.Next(20) - Randam1.Next(20)), 360, 120)
                    g1.Dispose()
                Else
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)


                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177, CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6), 360, 120)
                    g1.Dispose()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Matches Draw_Kz_Stf2_0 except that x sits a further 8 px left, at x - 185.
    ''' </summary>
    Public Sub Draw_Kz_Stf3_0(ByVal CanvasWork As Bitmap, ByVal ImageCg1 As Image)

        If m_Kz_Staff_Roll_On = 1 Then
            Dim Randam1 As System.Random = New System.Random()

            For aa As Integer = 0 To 12 Step 1
                If ch_StaffRoll1_1_Py >= 160 - 160 * aa And ch_StaffRoll1_1_Py <= 320 - 160 * aa Then
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)
                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8 + Randam1.Next(20) - Randam1.Next(20), CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6 + Randam1.Next(20) - Randam1.Next(20)), 360, 120)
                    g1.Dispose()
                Else
                    Dim g1 As Graphics
                    g1 = Graphics.FromImage(CanvasWork)

                    g1.DrawImage(ImageCg1, ch_StaffRoll1_1_Px - 177 - 8, CInt(ch_StaffRoll1_1_Py + 160 * aa - 54.0 + 6), 360, 120)
                    g1.Dispose()
                End If
            Next
        End If
    End Sub


#End Region


End Class
