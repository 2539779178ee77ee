' Draws layered background sprites onto a work bitmap and moves player ship 1 through a scripted
' demo path, all as members of Form1 that share its fields. DisplayBack0_0_0 reads m_Back_No to
' choose a far background and one or two layer sets, then calls the helper draw routines in a
' fixed back-to-front order. AutoPlay_Jiki1_1 advances AutoPlay_Jiki1_1_Cmt once per call from
' game time 270, moves ch_Jiki1_1_Px and ch_Jiki1_1_Py according to m_AutoPlay_On, and then clamps
' the position against windows of m_GameTime. InitAutoPlay_Jiki1_1 and InitJiki1_1 reset that
' shared state, and InitJiki1_1 places the ship off screen at X -800. System.Math supplies the
' Cos, Sin and PI used by the circular moves.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Back"

    ''' <summary>
    ''' Draws the top-left 182 by 236 pixels of Img four times in one row, at X offsets 0, 640,
    ''' B1280 and 1920 from ch_Back3_0_0_Wdu00_Px. Using a Y of Py + B720 - 236 puts each copy's
    ''' bottom edge on Py + B720. The source and destination sizes match, so nothing is scaled.
    ''' </summary>
    Sub DisplayBack2_0_0_Wd00_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 640, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + B1280, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 1920, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        End Using
    End Sub
    ''' <summary>
    ''' Draws the same four bottom-aligned copies as DisplayBack2_0_0_Wd00_Ptn1_1_1, shifted 70
    ''' pixels right. Because the images are 182 wide, each copy overlaps the matching Wd00 copy by
    ''' 112 pixels.
    ''' </summary>
    Sub DisplayBack2_0_0_Wu00_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 640, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + B1280, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 1920, ch_Back3_0_0_Wdu00_Py + B720 - 236), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        End Using
    End Sub
    ''' <summary>
    ''' Copies Img in 320 by 164 strips taken from source X 0, 320, 640 and 960, so the source is
    ''' read up to X 1280. The first four strips land at offsets 0 to 960 from
    ''' ch_Back2_0_0_Bou00_Px. The next four reuse the same strips at offset B1280 and then at 1600,
    ''' 1920 and 2240. No B720 term is added, so the band starts at Py.
    ''' </summary>
    Sub DisplayBack2_0_0_Bou01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(0, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 320, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(320, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 640, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(640, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 960, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(960, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + B1280, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(0, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1600, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(320, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1920, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(640, 0), New Size(320, 164)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 2240, ch_Back2_0_0_Bou00_Py), New Size(320, 164)), New Rectangle(New Point(960, 0), New Size(320, 164)), GraphicsUnit.Pixel)
        End Using
    End Sub
    ''' <summary>
    ''' Uses the same layout as Wd00 but sits at Py itself, so the copies are top-aligned within the
    ''' band instead of bottom-aligned.
    ''' </summary>
    Sub DisplayBack2_0_0_Wd01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 640, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + B1280, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 1920, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        End Using
    End Sub
    ''' <summary>
    ''' Top-aligned counterpart of Wu00, with the same 70-pixel shift to the right, placed at Py.
    ''' </summary>
    Sub DisplayBack2_0_0_Wu01_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 640, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + B1280, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
            g.DrawImage(Img, New Rectangle(New Point(ch_Back3_0_0_Wdu00_Px + 70 + 1920, ch_Back3_0_0_Wdu00_Py), New Size(182, 236)), New Rectangle(New Point(0, 0), New Size(182, 236)), GraphicsUnit.Pixel)
        End Using
    End Sub
    Sub DisplayBack0_0_0(ByVal CanvasWork As Bitmap)
        ' Nothing at all is drawn before game time -401.
        If m_GameTime < -401 Then Exit Sub

        ' The far layer is chosen by range: values 1 to 3 use PicBack2_0_0, 4 to 6 use
        ' PicBack3_0_0, and 7 uses PicBack4_0_0. It is drawn first, so every later layer sits on
        ' top of it.
        If m_Back_No >= 1 And m_Back_No <= 3 Then DisplayOkunoBack0_0_0_Ptn1_1_1(CanvasWork, PicBack2_0_0.Image)
        If m_Back_No >= 4 And m_Back_No <= 6 Then DisplayOkunoBack0_0_0_Ptn1_1_1(CanvasWork, PicBack3_0_0.Image)
        If m_Back_No = 7 Then DisplayOkunoBack0_0_0_Ptn1_1_1(CanvasWork, PicBack4_0_0.Image)

        ' Two layer sets follow, and each is drawn Wd, then Bou, then Wu. Set 00 is drawn for 1,
        ' 3, 4, 6 and 7, and set 01 for 2, 3, 5, 6 and 7, so 3, 6 and 7 get both, with 01 on top.
        ' For example, m_Back_No = 5 gives PicBack3_0_0 followed by Wd01, Bou01 and Wu01. A value
        ' outside 1 to 7 draws nothing.
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Wd00_Ptn1_1_1(CanvasWork, PicBack2_0_0_Wd00.Image)
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Bou00_Ptn1_1_1(CanvasWork, PicBack2_0_0_Bou00.Image)
        If m_Back_No = 1 Or m_Back_No = 3 Or m_Back_No = 4 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Wu00_Ptn1_1_1(CanvasWork, PicBack2_0_0_Wu00.Image)

        If m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Wd01_Ptn1_1_1(CanvasWork, PicBack2_0_0_Wd01.Image)
        If m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Bou01_Ptn1_1_1(CanvasWork, PicBack2_0_0_Bou01.Image)
        If m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7 Then DisplayBack2_0_0_Wu01_Ptn1_1_1(CanvasWork, PicBack2_0_0_Wu01.Image)
    End Sub
#End Region

#Region "自機簡易自働移動(一人プレイ用)"

    ''' <summary>
    ''' Zeroes the auto-play counters. Of these, AutoPlay_Jiki1_1 uses only AutoPlay_Jiki1_1_Cmt.
    ''' </summary>
    Sub InitAutoPlay_Jiki1_1()
        AutoPlay_Jiki1_1_Cmt = 0

        AutoPlay_Jiki1_1_Cm = 0

        AutoPlay_Jiki1_1_Drt1 = 0 '除去予定
        AutoPlay_Jiki1_1_Dr1 = 0 '除去予定

        AutoPlay_Jiki1_1_Drt2 = 0 '除去予定
        AutoPlay_Jiki1_1_Dr2 = 0 '除去予定
    End Sub

    '自機自動制御
    Sub AutoPlay_Jiki1_1()

        'リピート処理
        If m_AutoPlay_On = 1 And m_GameTime >= 270 Then
            ' Resetting at game time 270 makes the pattern start from step 1, whatever value
            ' earlier calls left behind.
            If m_GameTime = 270 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If

            ' Each call is one step, and the moves below key off this counter, not off m_GameTime.
            AutoPlay_Jiki1_1_Cmt += 1

            'Y軸の移動
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Py += 6
            ' Each phase moves 6 pixels per step, and the gaps between phases are pauses. The
            ' first phase runs 10 to 30, which is 21 steps or +126, while each other phase is 20
            ' steps or 120. One pass therefore nets +6 on Y before clamping.
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Py += 6

            ' Step 121 moves nothing and resets the counter to 0, so the pattern repeats every 121
            ' calls.
            If AutoPlay_Jiki1_1_Cmt >= 120 + 1 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If


        ' Pattern 2 repeats pattern 1's Y moves, then adds four diagonal phases.
        If m_AutoPlay_On = 2 And m_GameTime >= 270 Then
            If m_GameTime = 270 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If

            AutoPlay_Jiki1_1_Cmt += 1

            'Y軸の移動
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Py += 6
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Py += 6

            'X軸Y軸の移動
            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py += 6
            ' Each diagonal phase is 20 steps of 6, or 120 on both axes. The four phases cancel
            ' out, returning the ship to where the diagonals began.
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py += 6

            ' This gives a cycle of 241 calls.
            If AutoPlay_Jiki1_1_Cmt >= 240 + 1 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If


        ' Pattern 3 runs pattern 2's moves and then adds arcs.
        If m_AutoPlay_On = 3 And m_GameTime >= 270 Then
            If m_GameTime = 270 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If

            AutoPlay_Jiki1_1_Cmt += 1

            'Y軸の移動
            If AutoPlay_Jiki1_1_Cmt >= 10 And AutoPlay_Jiki1_1_Cmt <= 30 Then ch_Jiki1_1_Py += 6
            If AutoPlay_Jiki1_1_Cmt >= 41 And AutoPlay_Jiki1_1_Cmt <= 60 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 71 And AutoPlay_Jiki1_1_Cmt <= 90 Then ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 101 And AutoPlay_Jiki1_1_Cmt <= 120 Then ch_Jiki1_1_Py += 6

            'X軸Y軸の移動
            If AutoPlay_Jiki1_1_Cmt >= 131 And AutoPlay_Jiki1_1_Cmt <= 150 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py += 6
            If AutoPlay_Jiki1_1_Cmt >= 161 And AutoPlay_Jiki1_1_Cmt <= 180 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 191 And AutoPlay_Jiki1_1_Cmt <= 210 Then ch_Jiki1_1_Px += 6 : ch_Jiki1_1_Py -= 6
            If AutoPlay_Jiki1_1_Cmt >= 221 And AutoPlay_Jiki1_1_Cmt <= 240 Then ch_Jiki1_1_Px -= 6 : ch_Jiki1_1_Py += 6

            '円運動
            If AutoPlay_Jiki1_1_Cmt >= 251 And AutoPlay_Jiki1_1_Cmt <= 287 Then ch_Jiki1_1_Px += Cos(10 * (AutoPlay_Jiki1_1_Cmt - 251) * PI / 180) * 8 : ch_Jiki1_1_Py += Sin(10 * (AutoPlay_Jiki1_1_Cmt - 251) * PI / 180) * 8
            ' The arc from 251 takes 37 steps of length 8 and turns 10 degrees per step, k = 0 to
            ' 36. The first 36 terms sum to zero, and the extra k = 36 step adds 8, so the loop
            ' has a radius of about 46 pixels and ends 8 pixels right of its start. Since cos(-a)
            ' = cos(a) and sin(-a) × -8 = sin(a) × 8, this second arc traces the same path as the
            ' first.
            If AutoPlay_Jiki1_1_Cmt >= 301 And AutoPlay_Jiki1_1_Cmt <= 337 Then ch_Jiki1_1_Px += Cos(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * PI / 180) * 8 : ch_Jiki1_1_Py += Sin(-10 * (AutoPlay_Jiki1_1_Cmt - 301) * PI / 180) * -8
            ' This arc takes steps of 10 and turns 10 degrees per step, starting from the constant
            ' angle offset instead of from zero.
            If AutoPlay_Jiki1_1_Cmt >= 351 And AutoPlay_Jiki1_1_Cmt <= 387 Then ch_Jiki1_1_Px += Cos(4.71238898038469 + (10 * (AutoPlay_Jiki1_1_Cmt - 351) * PI / 180)) * 10 : ch_Jiki1_1_Py += Sin(4.71238898038469 + (10 * (AutoPlay_Jiki1_1_Cmt - 351) * PI / 180)) * 10

            ' The reset at 371 gives a cycle of 371 calls. It comes before the end of the 351 to
            ' 387 range, so that arc moves only for steps 351 to 370.
            If AutoPlay_Jiki1_1_Cmt >= 370 + 1 Then
                AutoPlay_Jiki1_1_Cmt = 0
            End If
        End If

        '開始～停止
        If m_AutoPlay_On >= 1 And m_AutoPlay_On <= 3 Then
            ' The B1280 * 0 terms are zero, so the game-time thresholds here and below are the
            ' plain numbers. These clamps run on every call for patterns 1 to 3, including before
            ' the pattern starts at 270.
            If m_GameTime >= 221 - B1280 * 0 Then
                If ch_Jiki1_1_Px <= 0 - B1280 * 0 Then ch_Jiki1_1_Px = 0 - B1280 * 0 'Ｘ開始
            End If

            If m_GameTime >= -201 - B1280 * 0 And m_GameTime <= 200 + B1280 * 0 Then
                ' While the ship enters, X is capped at B1280 - 800, which is 480.
                If ch_Jiki1_1_Px >= B1280 - 800 Then ch_Jiki1_1_Px = B1280 - 800 'Ｘ開始後停止
            End If

            ' From 201 to 4300, X may reach at most B1280 - 480. The left limit of 0 only applies
            ' from 221.
            If m_GameTime >= 201 - B1280 * 0 And m_GameTime <= 4300 Then
                ' No right-hand X limit applies after game time 4300.
                If ch_Jiki1_1_Px >= B1280 - 480 Then ch_Jiki1_1_Px = B1280 - 480 'Ｘ開始後停止
            End If


            ' The Y limits apply at any game time, so the ship stays between 40 and B720 - 90.
            If ch_Jiki1_1_Py <= 40 Then ch_Jiki1_1_Py = 40 'Ｙ開始後停止

            ' Clamping comes after the pattern moves, so any step that pushes past a limit loses
            ' the excess. The pattern's later returning phase then carries the ship away from its
            ' unclamped path by that amount.
            If ch_Jiki1_1_Py >= B720 - 40 - 50 Then ch_Jiki1_1_Py = B720 - 40 - 50 'Ｙ開始後停止
        End If
    End Sub
#End Region

#Region "自機"

    ''' <summary>
    ''' Resets ship 1 to its starting state: position, deltas, and every S, Bkf, BonBon, A and B
    ''' counter, then marks it active.
    ''' </summary>
    Sub InitJiki1_1()
        ' X starts at -800, off the left of the screen. The clamps in AutoPlay_Jiki1_1 stop it at
        ' B1280 - 800 and later at B1280 - 480.
        ch_Jiki1_1_Px = -800 : ch_Jiki1_1_Py = 330
        ch_Jiki1_1_Dx = 0 : ch_Jiki1_1_Dy = 0
        ch_Jiki1_1_Sx1_1 = 0 : ch_Jiki1_1_Sx1_2 = 0 : ch_Jiki1_1_Sy1_1 = 0 : ch_Jiki1_1_Sy1_2 = 0

        ch_Jiki1_1_BkfCt1_1 = 0 : ch_Jiki1_1_BkfCnt1_1 = 0
        ch_Jiki1_1_BkfCt1_2 = 0 : ch_Jiki1_1_BkfCnt1_2 = 0

        ch_Jiki1_1_BonBon = 0 : ch_Jiki1_1_BonBon_Cnt = 0 : ch_Jiki1_1_BonBon2 = 0 : ch_Jiki1_1_BonBon2_Cnt = 0
        ch_Jiki1_1_Acnt = 0 : ch_Jiki1_1_Acn = 0 : ch_Jiki1_1_Bmnt = 0 : ch_Jiki1_1_Bmn = 0

        ' Nothing in this file sets ch_Jiki1_1_Active back to 0.
        ch_Jiki1_1_Active = 1
    End Sub
#End Region

End Class
