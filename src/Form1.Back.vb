' Drives the scrolling backdrop of Form1: a set of background layers whose positions are reset,
' advanced once per call of MoveBack0_0_0 according to m_Back_No and m_GameTime, and then painted
' onto a bitmap the caller supplies. InitData1_1 runs InitBack0_0_0 ahead of its other setup
' calls, which zeroes every layer's position, step and counters. MoveBack0_0_0 writes the
' ch_Back*_Px and ch_Back*_Py fields that the Display routines read, so it has to run first for a
' frame to show that tick's positions. Layers step left at different rates and wrap back by B1280.
' The Display routines hide the wrap by drawing a second copy to the right.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the stage's Init routines in one fixed sequence. Any routine that reads fields set by
    ''' another must stay after it in this list.
    ''' </summary>
    Public Sub InitData1_1()
        ' The backdrop reset runs first, so all layer positions are zero before any other setup
        ' call runs.
        Call InitBack0_0_0()
        Call InitAutoPlay_Jiki1_1()
        Call InitJiki1_1()
        Call InitJiki1_1Shot1_1()
        Call InitJiki1_1_Stb1_1_Shot1_1()
        Call InitJiki1_1_Bakuhatuen1_1_0()
        Call InitTeki1_1()
        Call InitTeki1_1_Bakuhatuen1_1_0()
        Call InitItem1_1()
        Call InitTeki1_1_C_V1_Val0_0_0()
        Call InitTeki1_1_C_V1_Val1_0_0()
        Call InitTeki1_1_MJ_V3_Val0_0_0()
        Call InitTeki1_1_MJ_V2_Val1_0_0()
        Call InitTeki1_1_V2_Val0_0_0()
        Call InitTeki1_1_V2_Val1_0_0()
        Call InitTeki1_1_V3_Val0_0_0()
        Call InitTeki1_1_V3_Val1_0_0()
        Call InitTeki1_1_V3_Val2_0_0()
        Call InitTeki1_1_V3_Val3_0_0()
        Call InitTeki1_1_MJ_V5_Val0_0_0()
        Call InitTeki1_1_MJ_V5_Val1_0_0()
        Call InitTeki1_1_V5_Val0_0_0()
        Call InitTeki1_1_V5_Val1_0_0()
        Call InitTeki1_1_MJ_V7_Val0_0_0()
        Call InitTeki1_1_V7_Val0_0_0()
        Call InitTeki1_1_V7_Val1_0_0()
        Call InitTeki1_1_MJ_V9_Val0_0_0()
        Call InitTeki1_1_V9_Val0_0_0()
        Call InitTeki1_1_V9_Val1_0_0()
        Call InitTeki1_1_D_V1_Val0_0_0()
        Call InitTeki1_1_U_V1_Val0_0_0()
        Call InitTeki1_1_V18_108_En_Val0_0_0()
        Call InitTeki1_1_V18_108_En_Val1_0_0()
        Call InitTeki1_1_V18_108_En_Val2_0_0()
        Call InitTeki1_1_V18_108_En_Val3_0_0()
        Call InitTeki1_1_V18_108_En_Val4_0_0()
        Call InitTeki1_1_MJ_V18_108_En_Val2_0_0()
        Call InitTeki1_1_MJ_V18_108_En_Val3_0_0()
        Call InitTeki1_1_MJ_V18_108_En_Val4_0_0()
        Call InitTeki1_1_Bw_U_V1_Val0_0_0()
        Call InitTeki1_1_Bw_U_V1_Val1_0_0()
        Call InitTeki1_1_Bw_U_V1_Val2_0_0()
        Call InitTeki1_1_Bw_D_V1_Val0_0_0()
        Call InitTeki1_1_MJ_BW_U_V3_Val0_0_0()
        Call InitTeki1_1_MJ_BW_D_V3_Val0_0_0()
        Call InitTeki1_1_BW_U_V3_Val0_0_0()
        Call InitTeki1_1_BW_D_V3_Val0_0_0()
        Call InitTeki1_1_BW_D_V3_Val1_0_0()
        Call InitTeki1_1_BW_D_V3_Val2_0_0()
    End Sub
    ''' <summary>
    ''' Zeroes the position and per-tick step of all five background layers, plus the Back6 counters
    ''' Mct and Mc. Py is overwritten on every moving tick anyway, but Px accumulates from its
    ''' current value, so this reset decides where scrolling starts.
    ''' </summary>
    Public Sub InitBack0_0_0()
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
    ''' Advances the backdrop by one tick. For each layer it derives a step Dx from m_GameTime, adds
    ''' it to Px only inside the game-time window, copies Dy straight into Py, and wraps Px back by
    ''' B1280 once it reaches -B1280. CInt rounds half to even, so a step of -2.5 becomes -2 and
    ''' -3.5 becomes -4.
    ''' </summary>
    Public Sub MoveBack0_0_0()
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            ' The far layer moves in two windows here, 201-10600 and 18231-20000. The separate
            ' 10601-18230 block below covers the span between them with its own restarted speed
            ' ramp.
            If ((m_GameTime >= 201 And m_GameTime <= 10600) Or (m_GameTime >= 18231 And m_GameTime <= 20000)) Then
                If (m_Back_No >= 1 And m_Back_No <= 7) Then
                    ' Speed grows with time. At t=201 the step is CInt(-2.005) = -2, at t=1000 it
                    ' is -6, and at t=10600 it is -54.
                    ch_Back0_0_0_Dx = CInt(-(1 + 0.005 * m_GameTime))
                End If
                If (m_Back_No >= 1 And m_Back_No <= 9) Then
                    ch_Back0_0_0_Dy = 0
                End If
                If (m_Back_No >= 10 And m_Back_No <= 70) Then
                    ' Vertical offset follows ch_Jiki1_1_Py around a centre of 335. Py=335 gives 0
                    ' and Py=435 gives CInt(-50) = -50, so the backdrop shifts half as far in the
                    ' opposite direction. This applies only when m_Back_No is 10 to 70.
                    ch_Back0_0_0_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
                End If
                If (m_GameTime >= 201 And m_GameTime <= 20000) Then
                    ch_Back0_0_0_Px += ch_Back0_0_0_Dx
                    ' Py is assigned, not summed, so Dy acts as an absolute offset, while Dx acts
                    ' as a velocity.
                    ch_Back0_0_0_Py = ch_Back0_0_0_Dy
                End If
                ' Shifting back by 1280 lands exactly where the second copy stood, so the jump
                ' cannot be seen. The reset only happens on a tick where Px is at or below -1280.
                If (ch_Back0_0_0_Px <= -B1280) Then ch_Back0_0_0_Px += B1280
            End If
            ' This check runs after the move above on the same tick. At t=10600 the layer first
            ' steps and then snaps back to zero, so the next phase starts from Px=0.
            If (m_GameTime = 10600) Then
                ch_Back0_0_0_Px = 0
                ch_Back0_0_0_Py = 0
                ch_Back0_0_0_Dx = 0
                ch_Back0_0_0_Dy = 0
            End If
            If (m_GameTime >= 10601 And m_GameTime <= 18230) Then
                If (m_Back_No >= 1 And m_Back_No <= 7) Then
                    ' The ramp restarts from the phase start. At t=10601 the step is -1, and at
                    ' t=11601 it is -6, the same speed the first phase had at t=1000.
                    ch_Back0_0_0_Dx = CInt(-(1 + 0.005 * (m_GameTime - 10601)))
                End If
                If (m_Back_No >= 1 And m_Back_No <= 9) Then
                    ch_Back0_0_0_Dy = 0
                End If
                If (m_Back_No >= 10 And m_Back_No <= 70) Then
                    ch_Back0_0_0_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
                End If
                If (m_GameTime >= 10601 And m_GameTime <= 18230) Then
                    ch_Back0_0_0_Px += ch_Back0_0_0_Dx
                    ch_Back0_0_0_Py = ch_Back0_0_0_Dy
                End If
                If (ch_Back0_0_0_Px <= -B1280) Then ch_Back0_0_0_Px += B1280
            End If
        End If
        ' Because And binds tighter than Or, this condition is true exactly for m_Back_No 1 to 7,
        ' and the equality tests add nothing to it. Unlike the far layer, this step uses
        ' m_GameTime directly and is not reset at 10600.
        If (m_Back_No >= 1 And m_Back_No <= 7 Or m_Back_No = 2 Or m_Back_No = 3 Or m_Back_No = 7) Then
            ' At t=1000 this gives -(2+5) = -7, one pixel per tick faster than the far layer's -6.
            ch_Back2_0_0_Bou00_Dx = CInt(-(2 + 0.005 * m_GameTime))
            If (m_Back_No >= 1 And m_Back_No <= 9) Then
                ch_Back2_0_0_Bou00_Dy = 0
            End If
            If (m_Back_No >= 10 And m_Back_No <= 70) Then
                ch_Back2_0_0_Bou00_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
            End If
            ' Outside 201-20000 Dx is still recalculated, but Px is left alone, so the layer holds
            ' still before the window opens and after it closes.
            If (m_GameTime >= 201 And m_GameTime <= 20000) Then
                ch_Back2_0_0_Bou00_Px += ch_Back2_0_0_Bou00_Dx
                ch_Back2_0_0_Bou00_Py = ch_Back2_0_0_Bou00_Dy
            End If
            If (ch_Back2_0_0_Bou00_Px <= -B1280) Then ch_Back2_0_0_Bou00_Px += B1280
        End If
        ' Same precedence as above, so this is true for m_Back_No 1 to 7.
        If (m_Back_No >= 1 And m_Back_No <= 7 Or m_Back_No = 3 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) Then
            ch_Back3_0_0_Wdu00_Dx = CInt(-(3 + 0.005 * m_GameTime))
            ' For m_Back_No 6 or 7 the base rises from 3 to 8 and overwrites the value just set.
            ' At t=1000 the step is -13 instead of -8.
            If (m_Back_No = 6 Or m_Back_No = 7) Then
                ch_Back3_0_0_Wdu00_Dx = CInt(-(8 + 0.005 * m_GameTime))
            End If
            If (m_Back_No >= 1 And m_Back_No <= 9) Then
                ch_Back3_0_0_Wdu00_Dy = 0
            End If
            If (m_Back_No >= 10 And m_Back_No <= 70) Then
                ch_Back3_0_0_Wdu00_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
            End If
            If (m_GameTime >= 201 And m_GameTime <= 20000) Then
                ch_Back3_0_0_Wdu00_Px += ch_Back3_0_0_Wdu00_Dx
                ch_Back3_0_0_Wdu00_Py = ch_Back3_0_0_Wdu00_Dy
            End If
            If (ch_Back3_0_0_Wdu00_Px <= -B1280) Then ch_Back3_0_0_Wdu00_Px += B1280
        End If
        ' This layer moves only for m_Back_No 4 to 7. Its base is 4 for 4 and 5, and 6 for 6 and
        ' 7, so at t=1000 it moves -9 or -11 per tick.
        If (m_Back_No = 4 Or m_Back_No = 5 Or m_Back_No = 6 Or m_Back_No = 7) Then
            If (m_Back_No = 4 Or m_Back_No = 5) Then
                ch_Back4_0_0_Bou00_Dx = CInt(-(4 + 0.005 * m_GameTime))
            End If
            If (m_Back_No = 6 Or m_Back_No = 7) Then
                ch_Back4_0_0_Bou00_Dx = CInt(-(6 + 0.005 * m_GameTime))
            End If
            If (m_Back_No >= 1 And m_Back_No <= 9) Then
                ch_Back4_0_0_Bou00_Dy = 0
            End If
            If (m_Back_No >= 10 And m_Back_No <= 70) Then
                ch_Back4_0_0_Bou00_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
            End If
            If (m_GameTime >= 201 And m_GameTime <= 20000) Then
                ch_Back4_0_0_Bou00_Px += ch_Back4_0_0_Bou00_Dx
                ch_Back4_0_0_Bou00_Py = ch_Back4_0_0_Bou00_Dy
            End If
            If (ch_Back4_0_0_Bou00_Px <= -B1280) Then ch_Back4_0_0_Bou00_Px += B1280
        End If
        ' Only m_Back_No 6 and 7 drive this layer, at base 4 (-9 per tick at t=1000). Its Mct/Mc
        ' pair below advances on every call whatever m_GameTime is.
        If (m_Back_No = 6 Or m_Back_No = 7) Then
            If (m_Back_No = 6 Or m_Back_No = 7) Then
                ch_Back6_0_0_Bou00_Dx = CInt(-(4 + 0.005 * m_GameTime))
            End If
            If (m_Back_No >= 1 And m_Back_No <= 9) Then
                ch_Back6_0_0_Bou00_Dy = 0
            End If
            If (m_Back_No >= 10 And m_Back_No <= 70) Then
                ch_Back6_0_0_Bou00_Dy = CInt(-0.5 * ((ch_Jiki1_1_Py + 25) - 360))
            End If
            If (m_GameTime >= 201 And m_GameTime <= 20000) Then
                ch_Back6_0_0_Bou00_Px += ch_Back6_0_0_Bou00_Dx
                ch_Back6_0_0_Bou00_Py = ch_Back6_0_0_Bou00_Dy
            End If
            If (ch_Back6_0_0_Bou00_Px <= -B1280) Then ch_Back6_0_0_Bou00_Px += B1280
            If (m_Back_No = 6 Or m_Back_No = 7) Then
                ' Mct counts calls within a cycle. Mc rises while Mct is 10-60 (51 steps), holds
                ' at 61-70, and falls while Mct is 71-120 (50 steps). On reaching 121, Mct returns
                ' to 0 in the same call, which gives a 121-call cycle whose net change to Mc is
                ' +1.
                ch_Back6_0_0_Bou00_Mct += 1
                If (ch_Back6_0_0_Bou00_Mct >= 10 And ch_Back6_0_0_Bou00_Mct <= 60) Then ch_Back6_0_0_Bou00_Mc += 1
                If (ch_Back6_0_0_Bou00_Mct >= 71 And ch_Back6_0_0_Bou00_Mct <= 120) Then ch_Back6_0_0_Bou00_Mc -= 1
                If (ch_Back6_0_0_Bou00_Mct >= 121) Then ch_Back6_0_0_Bou00_Mct = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Paints the far layer onto CanvasWork as two copies of the image's top-left 1280x720 area.
    ''' Each copy is split into sixteen 320x180 tiles, copied 1:1 because source and destination
    ''' rectangles have the same size. One copy sits B1280 right of Px and the other at Px, so while
    ''' Px stays between -B1280 and 0, as the wrap in MoveBack0_0_0 arranges, the trailing copy
    ''' fills the gap the leading one leaves.
    ''' </summary>
    Public Sub DisplayOkunoBack0_0_0_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        ' A new Graphics is created on each call and released by the Dispose at the end.
        ' CanvasWork and Img are only drawn on and read, never disposed here.
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        ' Within a copy, tiles go one 320-wide column at a time, top two rows then bottom two
        ' rows. The tiles of a copy never overlap, so their order does not change the picture.
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + B1280, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320 + B1280, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + B1280, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320 + B1280, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        ' The copy at Px itself, with the same sixteen tiles, is drawn after the shifted copy, so
        ' wherever the two overlap this one is visible.
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(0, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 320, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(320, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 0), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 180), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 180), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(640, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 360), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 360), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back0_0_0_Px + 640 + 320, ch_Back0_0_0_Py + 540), New System.Drawing.Size(320, 180)), New Rectangle(New Point(960, 540), New System.Drawing.Size(320, 180)), GraphicsUnit.Pixel)
        ' Releases the GDI+ Graphics made above. Otherwise a handle would be held on every frame
        ' until finalization.
        g.Dispose()
    End Sub
    ''' <summary>
    ''' Paints the Bou00 strip from the top 164 rows of the image, 1280 pixels wide in four 320-wide
    ''' tiles, placed so its lower edge sits at Py + B720. The four tiles are then repeated further
    ''' right, starting at Px + B1280, so the strip stays covered after Px wraps in MoveBack0_0_0.
    ''' </summary>
    Public Sub DisplayBack2_0_0_Bou00_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)
        Dim g As Graphics = Graphics.FromImage(CanvasWork)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(0, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 320, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(320, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 640, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(640, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 960, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(960, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + B1280, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(0, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1600, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(320, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 1920, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(640, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        g.DrawImage(Img, New Rectangle(New Point(ch_Back2_0_0_Bou00_Px + 2240, ch_Back2_0_0_Bou00_Py + B720 - 164), New System.Drawing.Size(320, 164)), New Rectangle(New Point(960, 0), New System.Drawing.Size(320, 164)), GraphicsUnit.Pixel)
        ' Releases the Graphics for this call, as the far-layer routine does.
        g.Dispose()
    End Sub
End Class
