' Runs the form's frame loop and routes player input into the shared fields that the loop reads.
' On each Timer1 tick, Timer1_Tick builds a fresh bitmap and runs scheduled resets keyed to
' m_GameTime. It then advances m_GameTime by one, paints every layer back to front, and swaps the
' bitmap in as the form background. After that it runs movement, spawning, scene changes and
' music. m_GameTime is the shared clock: with m_Back_No 0 it counts up from -1600 through the
' opening animation, and with m_Back_No 1–7 it runs a stage from 199 up to 18230. Key, mouse and
' menu handlers only set flags, velocities, m_Jiki_No, toggles or the timer interval, so their
' effect appears on the next tick.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Op_Cg1_1 Sub"

    ''' <summary>
    ''' Draws the opening title sequence onto the frame, choosing each element purely from the
    ''' current m_GameTime window. Elements drawn later in the method paint over earlier ones, so
    ''' the order of the blocks is the stacking order.
    ''' </summary>
    Sub DrawOp_Cg1_1_1(ByVal CanvasWork As Bitmap, ByVal Img00_00 As Image, ByVal Img00_01 As Image,
                       ByVal Img02 As Image, ByVal Img03 As Image)
        ' This Graphics draws without a transform; each spinning element gets its own Graphics so
        ' that its rotation does not leak into these draws.
        Using g As Graphics = Graphics.FromImage(CanvasWork)

        '（左からスライド）

        If m_GameTime >= -1600 And m_GameTime <= -1201 Then
            ' DisplayOp_Cg1_1_1 is the last draw call in the tick, so this black fill hides every
            ' layer painted earlier in the frame until -1201.
            g.FillRectangle(Brushes.Black, 0, 0, B1280, B720)
        End If

        If m_GameTime >= -1600 And m_GameTime <= -1564 Then
            Dim RotateCnv As Graphics
            Dim RotateMap As New Drawing2D.Matrix()
            ' With t = m_GameTime + 1600 running 1..36, the angle is 10*t, so the image makes
            ' exactly one full turn and ends upright at t = 36.
            RotateMap.RotateAt(10 * (m_GameTime + 1600), New Point(640, 360))
            RotateCnv = Graphics.FromImage(CanvasWork)
            ' The transform belongs only to this Graphics, so the draws through g elsewhere
            ' stay unrotated.
            RotateCnv.Transform = RotateMap

            ' The width-to-height step ratio 35.4:20 is about the 1280:720 screen ratio, and x/y
            ' subtract half the size from the centre (640, 360), so the image grows from the
            ' centre. At t = 36 it is 1274 x 720 at (3, 0), close to full screen just before the
            ' static draw takes over.
            RotateCnv.DrawImage(Img00_00,
                                CInt(640 - 17.7 * (m_GameTime + 1600)),
                                CInt(360 - 10 * (m_GameTime + 1600)),
                                CInt(35.4 * (m_GameTime + 1600)),
                                20 * (m_GameTime + 1600))
            ' Both objects are created anew on every tick in this window, so they are released at
            ' once rather than left for the finalizer.
            RotateCnv.Dispose()
            RotateMap.Dispose()
        End If

        ' Holds the first image full screen once the spin-in ends, until the second image finishes
        ' covering it.
        If m_GameTime >= -1563 And m_GameTime <= -1364 Then
            g.DrawImage(Img00_00, 0, 0, B1280, B720)
        End If

        ' The second full-screen image spins in the same way, 200 ticks later, and is drawn after
        ' the first so it covers it.
        If m_GameTime >= -1400 And m_GameTime <= -1364 Then
            Dim RotateCnv As Graphics
            Dim RotateMap As New Drawing2D.Matrix()
            RotateMap.RotateAt(10 * (m_GameTime + 1400), New Point(640, 360))
            RotateCnv = Graphics.FromImage(CanvasWork)
            RotateCnv.Transform = RotateMap

            RotateCnv.DrawImage(Img00_01,
                                CInt(640 - 17.7 * (m_GameTime + 1400)),
                                CInt(360 - 10 * (m_GameTime + 1400)),
                                CInt(35.4 * (m_GameTime + 1400)),
                                20 * (m_GameTime + 1400))
            RotateCnv.Dispose()
            RotateMap.Dispose()
        End If

        ' Holds until -1200, one tick past the black fill, when the opening drawing stops
        ' entirely.
        If m_GameTime >= -1363 And m_GameTime <= -1200 Then
            g.DrawImage(Img00_01, 0, 0, B1280, B720)
        End If

        If m_GameTime >= -1500 And m_GameTime <= -1464 Then
            Dim RotateCnv As Graphics
            Dim RotateMap As New Drawing2D.Matrix()
            ' Same one-turn spin as above, with t = m_GameTime + 1500; the final spin frame
            ' matches the static rectangle that follows.
            RotateMap.RotateAt(10 * (m_GameTime + 1500), New Point(640, 360))
            RotateCnv = Graphics.FromImage(CanvasWork)
            RotateCnv.Transform = RotateMap

            ' At t = 36: x = CInt(310.24) = 310, y = CInt(223.2) = 223, w = CInt(659.52) = 660, h
            ' = CInt(273.6) = 274, near the static 310,220,660,280 so the hand-off barely jumps.
            RotateCnv.DrawImage(Img03,
                                CInt(640 - 9.16 * (m_GameTime + 1500)),
                                CInt(360 - 3.8 * (m_GameTime + 1500)),
                                CInt(18.32 * (m_GameTime + 1500)),
                                CInt(7.6 * (m_GameTime + 1500)))
            RotateCnv.Dispose()
            RotateMap.Dispose()
        End If

        If m_GameTime >= -1463 And m_GameTime <= -1421 Then
            g.DrawImage(Img03, 310, 220, 660, 280)
        End If
        If m_GameTime >= -1420 And m_GameTime <= -1410 Then
            ' Slides right 31 px per tick for 10 ticks, from 310 to 620, which is where the next
            ' static block holds it.
            g.DrawImage(Img03, 310 + 31 * (m_GameTime + 1420), 220, 660, 280)
        End If
        If m_GameTime >= -1410 And m_GameTime <= -1321 Then
            g.DrawImage(Img03, 620, 220, 660, 280)
        End If
        If m_GameTime >= -1322 And m_GameTime <= -1301 Then
            ' Moves down 10 px per tick over 21 steps, from 220 to 430, which the final static
            ' block keeps.
            g.DrawImage(Img03, 620, 220 + 10 * (m_GameTime + 1322), 660, 280)
        End If
        If m_GameTime >= -1300 And m_GameTime <= -1201 Then
            g.DrawImage(Img03, 620, 430, 660, 280)
        End If

        If m_GameTime >= -1500 And m_GameTime <= -1464 Then
            Dim RotateCnv As Graphics
            Dim RotateMap As New Drawing2D.Matrix()
            ' Twice the angle step of the block above, so this image turns two full turns (720
            ' degrees) in the same 36 ticks and also ends upright.
            RotateMap.RotateAt(20 * (m_GameTime + 1500), New Point(640, 360))
            RotateCnv = Graphics.FromImage(CanvasWork)
            RotateCnv.Transform = RotateMap

            ' At t = 36 this gives about 310, 210, 660, 300, matching the static rectangle at
            ' -1463.
            RotateCnv.DrawImage(Img02,
                                CInt(640 - 9.16 * (m_GameTime + 1500)),
                                CInt(360 - 4.16 * (m_GameTime + 1500)),
                                CInt(18.32 * (m_GameTime + 1500)),
                                CInt(8.32 * (m_GameTime + 1500)))
            RotateCnv.Dispose()
            RotateMap.Dispose()
        End If

        If m_GameTime >= -1463 And m_GameTime <= -1431 Then
            g.DrawImage(Img02, 310, 210, 660, 300)
        End If
        If m_GameTime >= -1430 And m_GameTime <= -1420 Then
            ' This image starts its slide 10 ticks before Img03, so the two move apart in sequence
            ' rather than together.
            g.DrawImage(Img02, 310 + 31 * (m_GameTime + 1430), 210, 660, 300)
        End If
        If m_GameTime >= -1420 And m_GameTime <= -1321 Then
            g.DrawImage(Img02, 620, 210, 660, 300)
        End If
        If m_GameTime >= -1322 And m_GameTime <= -1301 Then
            ' Moves up 10 px per tick while Img03 moves down, ending at y = 0; the two images
            ' split to the top and bottom of the screen.
            g.DrawImage(Img02, 620, 210 - 10 * (m_GameTime + 1322), 660, 300)
        End If
        If m_GameTime >= -1300 And m_GameTime <= -1201 Then
            g.DrawImage(Img02, 620, 0, 660, 300)
        End If

        End Using
    End Sub

    ''' <summary>
    ''' Feeds the four title picture boxes' images to the drawing routine, only while m_Back_No is
    ''' 0.
    ''' </summary>
    Sub DisplayOp_Cg1_1_1(ByVal CanvasWork As Bitmap)

        If m_Back_No = 0 Then
            DrawOp_Cg1_1_1(CanvasWork, PicTitleCg00.Image, PicTitleCg01.Image, PicTitleCg02.Image, PicTitleCg03.Image)

        End If

    End Sub

#End Region

#Region "Sound Sub"

    ''' <summary>
    ''' Switches looping background music at exact m_GameTime values, so each change fires on the
    ''' single tick that reaches that value.
    ''' </summary>
    Sub Play_Sound_Bgm1_1_1()

        If m_Back_No = 0 Then
            If m_GameTime = -1598 Then
                ' Stops the current sound one tick before the next loop starts. BackgroundLoop
                ' playback repeats until Stop or another Play call.
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = -1597 Then
                My.Computer.Audio.Play("sound/SoundBgm02_0.wav",
                                       AudioPlayMode.BackgroundLoop)
            End If

        End If

        ' Stage music changes at 203, 9603 and 14603. Each change is preceded by a Stop on the
        ' tick before.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If m_GameTime = 202 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 203 Then
                My.Computer.Audio.Play("sound/SoundBgm02_1.wav",
                                       AudioPlayMode.BackgroundLoop)
            End If

            If m_GameTime = 9602 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 9603 Then
                My.Computer.Audio.Play("sound/SoundBgm02_2.wav",
                                       AudioPlayMode.BackgroundLoop)
            End If

            If m_GameTime = 14602 Then
                My.Computer.Audio.Stop()
            End If
            If m_GameTime = 14603 Then
                My.Computer.Audio.Play("sound/SoundBgm02_3.wav",
                                       AudioPlayMode.BackgroundLoop)
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Runs one frame in a fixed order: reset checks, then the clock increment, then drawing and
    ''' the screen swap, then movement and spawning, then scene changes, and finally the music.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' A new bitmap is created on every tick and becomes the form background; the previous one
        ' is disposed further down.
        Dim CanvasWork As New Bitmap(B1280, B720)

        ' Tested before the increment, so these resets run on the tick that starts at -400, 200 or
        ' 8990.
        If m_GameTime = -400 Or m_GameTime = 200 Or m_GameTime = 8990 Then
            InitData1_1()
        End If

        ' Clears all score and count fields at the start of a stage. After the scene change sets
        ' m_GameTime to 199, this runs two ticks later, when a tick starts at 200.
        If m_Back_No >= 1 And m_Back_No <= 7 And m_GameTime = 200 Then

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

        ' Every draw and move call below sees the incremented value. For example, the title draw
        ' sees -1599 on the first tick after a reset to -1600.
        m_GameTime += 1

        '（描画）

        DisplayBack0_0_0(CanvasWork)

        ' Call order is paint order: later calls cover earlier ones, so reordering these changes
        ' what appears on top.
        DrawTeki1_1_MJ_V18_108_En_Val2_0_0(CanvasWork)
        DrawTeki1_1_MJ_V18_108_En_Val3_0_0(CanvasWork)
        DrawTeki1_1_MJ_V18_108_En_Val4_0_0(CanvasWork)
        DrawTeki1_1_MJ_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_MJ_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V5_Val1_0_0(CanvasWork)
        DrawTeki1_1_MJ_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_D_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_BW_U_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_MJ_BW_D_V3_Val0_0_0(CanvasWork)
        DisplayTeki1_1(CanvasWork)
        DisplayTeki1_1_Bakuhatuen1_1_0(CanvasWork)
        DrawTeki1_1_V9_Val1_0_0(CanvasWork)
        DrawTeki1_1_V9_Val0_0_0(CanvasWork)
        DrawTeki1_1_V7_Val1_0_0(CanvasWork)
        DrawTeki1_1_V7_Val0_0_0(CanvasWork)
        DrawTeki1_1_V5_Val1_0_0(CanvasWork)
        DrawTeki1_1_V5_Val0_0_0(CanvasWork)
        DrawTeki1_1_V2_Val1_0_0(CanvasWork)
        DrawTeki1_1_V2_Val0_0_0(CanvasWork)
        DrawTeki1_1_V3_Val3_0_0(CanvasWork)
        DrawTeki1_1_V3_Val2_0_0(CanvasWork)
        DrawTeki1_1_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_V3_Val0_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_C_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_U_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_Val4_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_Val3_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_Val2_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_Val1_0_0(CanvasWork)
        DrawTeki1_1_V18_108_En_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_BW_D_V3_Val2_0_0(CanvasWork)
        DrawTeki1_1_BW_D_V3_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val0_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val1_0_0(CanvasWork)
        DrawTeki1_1_Bw_U_V1_Val2_0_0(CanvasWork)
        DrawTeki1_1_BW_U_V3_Val0_0_0(CanvasWork)

        DisplayItem1_1_1(CanvasWork)

        DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork)
        DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork)

        DisplayJiki1_1_BladeCircle1_1_1(CanvasWork)
        DisplayJiki1_1_1_Shot1_1_1(CanvasWork)

        ' The m_Jiki_No-selected sprite is drawn after its shots and effects, so it stays visible
        ' above them.
        DisplayJiki1_1_1(CanvasWork)

        DrawStaffRoll1_1_1(CanvasWork)
        DisplayText_CdCg01(CanvasWork)

        Draw_Score_Ranking(CanvasWork)

        DisplayGameOver1_1_1(CanvasWork)
        DisplayThankYou1_1_1(CanvasWork)
        DisplayGameClear1_1_1(CanvasWork)
        DisplayGameWarning1_1_1(CanvasWork)
        DisplayStageNo1_1_1(CanvasWork)
        DisplayGameStart1_1_1(CanvasWork)
        Draw_Gage1_1_1(CanvasWork)

        DrawJikiSuu1_1_1(CanvasWork, 600)

        DisplayScore1_1_1(CanvasWork)
        DisplayJikiSelect1_1_1(CanvasWork)
        ' The opening animation is painted last, over the HUD and every other layer.
        DisplayOp_Cg1_1_1(CanvasWork)

        ' The new frame is assigned before the old one is disposed, so the form never holds a
        ' disposed image as its background.
        Dim OldBackImage As Image = BackgroundImage
        BackgroundImage = CanvasWork
        BackgroundImageLayout = ImageLayout.Stretch
        If OldBackImage IsNot Nothing Then
            OldBackImage.Dispose()
        End If

        ' Forces an immediate repaint instead of waiting for the message queue, so every tick is
        ' shown.
        Refresh()

        ' Movement runs after the frame is shown, so the next tick's frame shows the positions
        ' computed here.
        MoveBack0_0_0()

        MoveJiki1_1()
        SetJiki1_1Shot1_1_J1()
        MoveJiki1_1Shot1_1()
        MoveJiki1_1_Stb1_1_Shot1_1()
        MoveJiki1_1_Bakuhatuen1_1_0()

        AutoPlay_Jiki1_1()

        PutGameNo01()
        PutEnemyRoll01(9000)
        Put_Teki1_1_Tama_No1()

        ' Scene changes run only when m_Version_No is 0.
        If m_Version_No = 0 Then

            If m_Back_No = 0 Then

                ' The opening runs from -1600 until m_GameTime reaches -801, about 800 ticks.
                ' Setting 199 means the next tick's increment gives 200, and the tick after that
                ' starts at 200 and triggers the stage reset.
                If m_GameTime >= -801 Then

                    HiScore123_UpDate()
                    InitData1_1()
                    m_Back_No = 1
                    m_GameTime = 199

                End If

            End If


            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' A high-score update partway through the stage, at the same value passed to
                ' PutEnemyRoll01 above.
                If m_GameTime = 9000 Then
                    HiScore123_UpDate()
                End If

                ' At the end of the stage it records high scores and returns to the start of the
                ' opening at -1600. At a 10 ms interval, 199 to 18230 is about 18,000 ticks,
                ' roughly 180 s if the timer keeps pace.
                If m_GameTime >= 18230 Then

                    HiScore123_UpDate()
                    InitData1_1()
                    m_Back_No = 0
                    m_GameTime = -1600

                End If

            End If

        End If

        ' Moves every enemy slot once per tick, in index order; two of the calls use named
        ' constants instead of literal indices.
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
        MoveTeki1_1(ch_Teki1_1_Bkf1_1_Hn1_1_MAX)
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
        MoveTeki1_1(ch_Teki1_1_MAX)

        MoveTeki1_1_Bakuhatuen1_1_0()
        MoveItem1_1()

        ' Runs last, so it sees m_GameTime after any scene change on this tick; -1600 becomes
        ' -1599 on the next tick and the music cues at -1598 and -1597 follow.
        Play_Sound_Bgm1_1_1()

    End Sub

    ''' <summary>
    ''' Sets movement velocities from the direction flags at 20 plus ch_Item1_1_Jiki1_1_Speed; with
    ''' a bonus of 5, moving up gives Dy = -25. When opposing flags are both set, Down wins over Up
    ''' and Right wins over Left, because they are tested later.
    ''' </summary>
    Sub Keys_Down_Set()

        If Keys_Up = 1 Then
            ch_Jiki1_1_Dy = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If Keys_Down = 1 Then
            ch_Jiki1_1_Dy = +(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If Keys_Left = 1 Then
            ch_Jiki1_1_Dx = -(20 + ch_Item1_1_Jiki1_1_Speed)
        End If
        If Keys_Right = 1 Then
            ch_Jiki1_1_Dx = +(20 + ch_Item1_1_Jiki1_1_Speed)
        End If

    End Sub

    ''' <summary>
    ''' Clears an axis velocity when a direction flag on that axis is 0.
    ''' </summary>
    Sub Keys_Up_Set()

        If Keys_Up = 0 Then
            ch_Jiki1_1_Dy = 0
        End If
        If Keys_Down = 0 Then
            ch_Jiki1_1_Dy = 0
        End If
        If Keys_Left = 0 Then
            ch_Jiki1_1_Dx = 0
        End If
        If Keys_Right = 0 Then
            ch_Jiki1_1_Dx = 0
        End If

    End Sub

    ''' <summary>
    ''' Maps keys to shared fields. Arrow keys move the ship during a stage and choose m_Jiki_No
    ''' during the selection window, and letter and function keys toggle modes and display flags.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
                              Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Up

                ' Direction flags are accepted only from 201, after the stage reset at 200.
                If m_GameTime >= 201 Then
                    Keys_Up = 1

                    ' Held-key auto-repeat raises this counter: Sx goes 0, 4, 8, 12 and stops,
                    ' because 12 is past 10, and Sy goes 0, 5, 10, 15, 20 and stops. KeyUp sets
                    ' them back to 0.
                    If ch_Jiki1_1_Sx1_2 >= 0 And ch_Jiki1_1_Sx1_2 <= 10 Then
                        ch_Jiki1_1_Sx1_2 += 4
                    End If
                    If ch_Jiki1_1_Sy1_2 >= 0 And ch_Jiki1_1_Sy1_2 <= 16 Then
                        ch_Jiki1_1_Sy1_2 += 5
                    End If

                End If

                ' From -1200 to 200, Up and Down choose 3, Left chooses 1 and Right chooses 2.
                ' Arrow presses at 200 and 201 fall in only one of the two ranges.
                If m_GameTime >= -1200 And m_GameTime <= +200 Then
                    m_Jiki_No = 3
                End If


            Case Keys.Down
                If m_GameTime >= 201 Then
                    Keys_Down = 1

                    If ch_Jiki1_1_Sx1_1 >= 0 And ch_Jiki1_1_Sx1_1 <= 10 Then
                        ch_Jiki1_1_Sx1_1 += 4
                    End If
                    If ch_Jiki1_1_Sy1_1 >= 0 And ch_Jiki1_1_Sy1_1 <= 16 Then
                        ch_Jiki1_1_Sy1_1 += 5
                    End If

                End If

                If m_GameTime >= -1200 And m_GameTime <= +200 Then
                    m_Jiki_No = 3
                End If


            Case Keys.Left

                If m_GameTime >= 201 Then
                    Keys_Left = 1
                End If

                If m_GameTime >= -1200 And m_GameTime <= +200 Then
                    m_Jiki_No = 1
                End If


            Case Keys.Right

                If m_GameTime >= 201 Then
                    Keys_Right = 1
                End If


                If m_GameTime >= -1200 And m_GameTime <= +200 Then
                    m_Jiki_No = 2
                End If

            ' Space fires while held, because KeyUp clears the flag; N turns firing on and leaves
            ' it on until M.
            Case Keys.Space

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.B

            Case Keys.N

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 1
                End If
            Case Keys.M
                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If
            Case Keys.T

                m_Laser_On = 1

            Case Keys.Y

                m_Laser_On = 0

            Case Keys.U

                m_SpeedUp_On = 1

            Case Keys.I

                m_SpeedUp_On = 0

            Case Keys.O

                m_Muteki_On = 1

            Case Keys.P

                m_Muteki_On = 0

            ' Cycles the stage number 1 to 7 and wraps from 7 back to 1, because 8 is replaced by
            ' 1 at once; it has no effect while m_Back_No is 0.
            Case Keys.L

                If m_Back_No >= 1 And m_Back_No <= 8 Then
                    m_Back_No += 1

                    If m_Back_No >= 8 Then
                        m_Back_No = 1
                    End If

                End If


            Case Keys.Q

                D2_1D = 1

            Case Keys.W

                D2_1D = 0

            Case Keys.E

                m_Lock_Mk = 1

            Case Keys.R

                m_Lock_Mk = 0

            Case Keys.Z

                m_Jiki_No = 1

            Case Keys.X

                m_Jiki_No = 2

            Case Keys.C

                m_Jiki_No = 3

            ' S stops Timer1, freezing the whole game loop, and A restarts it.
            Case Keys.S

                If Me.Timer1.Enabled = True Then

                    Me.Timer1.Enabled = False
                End If

            Case Keys.A

                If Me.Timer1.Enabled = False Then

                    Me.Timer1.Enabled = True
                End If

            Case Keys.F1
                m_Gage_On = 0

            Case Keys.F2
                m_Gage_On = 1

            Case Keys.F3
                m_Jiki_Suu_Gage_On = 0

            Case Keys.F4
                m_Jiki_Suu_Gage_On = 1

            Case Keys.F5
                m_Score_On = 0

            Case Keys.F6
                m_Score_On = 1
            Case Keys.F7
                m_Filter_On = 0

            Case Keys.F8
                m_Filter_On = 1

            Case Keys.F9
                Tenmetu = 0

            Case Keys.F10
                Tenmetu = 1

            ' F11 and F12 show or hide the window border, matching the title bar menu items.
            Case Keys.F11
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

            Case Keys.F12
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None


            ' Stops looping audio before closing, because background playback would otherwise
            ' continue.
            Case Keys.Escape
                My.Computer.Audio.Stop()

                Me.Close()

            ' The keys listed from here down are matched but change nothing.
            Case Keys.Prior

            Case Keys.Next

            Case Keys.End

            Case Keys.Home

            Case Keys.D

            Case Keys.F

            Case Keys.G

            Case Keys.H

            Case Keys.J

            Case Keys.K

            Case Keys.V

            Case Keys.LWin

            Case Keys.RWin

            Case Keys.Apps

            Case Keys.IMEAccept Or Keys.B

            Case Keys.Sleep

            Case Keys.NumPad0

            Case Keys.NumPad1

            Case Keys.NumPad2

            Case Keys.NumPad3

            Case Keys.NumPad4

            Case Keys.NumPad5

            Case Keys.NumPad6

            Case Keys.NumPad7

            Case Keys.NumPad8

            Case Keys.NumPad9

            Case Keys.Multiply

            Case Keys.Add

            Case Keys.Separator

            Case Keys.Subtract

            Case Keys.Decimal

            Case Keys.Divide


        End Select

    End Sub

    ''' <summary>
    ''' Releasing an arrow key clears its direction flag. Releasing Space stops firing.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles MyBase.KeyUp

        Select Case e.KeyCode

            Case Keys.Up

                Keys_Up = 0

                ' The counters end at 0 after the clamp, so the next press counts up from 0 again.
                ch_Jiki1_1_Sx1_2 = -1

                If ch_Jiki1_1_Sx1_2 <= 0 Then
                    ch_Jiki1_1_Sx1_2 = 0
                End If

                ch_Jiki1_1_Sy1_2 = -1

                If ch_Jiki1_1_Sy1_2 <= 0 Then
                    ch_Jiki1_1_Sy1_2 = 0
                End If

            Case Keys.Down

                Keys_Down = 0

                ch_Jiki1_1_Sx1_1 = -1

                If ch_Jiki1_1_Sx1_1 <= 0 Then
                    ch_Jiki1_1_Sx1_1 = 0
                End If

                ch_Jiki1_1_Sy1_1 = -1

                If ch_Jiki1_1_Sy1_1 <= 0 Then
                    ch_Jiki1_1_Sy1_1 = 0
                End If

            Case Keys.Left

                Keys_Left = 0

            Case Keys.Right

                Keys_Right = 0

            Case Keys.Space

                If m_Jiki_No >= 1 Then
                    ch_Jiki1_1_Shot1_1_Py_Ft = 0
                End If

        End Select

    End Sub

    ''' <summary>
    ''' With mouse play on, each click toggles firing and steps the shot number during play, and
    ''' steps m_Jiki_No during the selection window. In Windows Forms a double-click also raises a
    ''' Click first, so it counts here too.
    ''' </summary>
    Private Sub Form1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click

        If m_Mouse_Play_On = 1 Then

            If m_GameTime >= -201 And m_GameTime <= 8000 Then

                ' The counter alternates: 0 to 1 turns firing on, and 1 to 2 turns it off and
                ' resets the counter to 0, so successive clicks toggle.
                Click_Shot_No += 1

                If Click_Shot_No = 1 Then

                    If m_Jiki_No >= 1 Then
                        ch_Jiki1_1_Shot1_1_Py_Ft = 1
                    End If
                End If

                If Click_Shot_No = 2 Then

                    If m_Jiki_No >= 1 Then
                        ch_Jiki1_1_Shot1_1_Py_Ft = 0
                    End If

                End If

                If Not Click_Shot_No <= 1 Then

                    Click_Shot_No = 0

                End If

                ' Cycles through 12 values, 0 to 11, wrapping after 11.
                ch_Jiki1_1_Shot1_1_No += 1

                If ch_Jiki1_1_Shot1_1_No > 11 Then
                    ch_Jiki1_1_Shot1_1_No = 0
                End If

            End If

            ' Clicks 1 to 6 set 1, 2, 3, 1, 2, 3. The seventh resets the counter to 0 without
            ' changing m_Jiki_No, and the click after that sets 1 again.
            If m_GameTime >= -1200 And m_GameTime <= +200 Then

                Click_Jiki_No += 1

                If Click_Jiki_No = 0 Then

                    m_Jiki_No = 1

                End If

                If Click_Jiki_No = 1 Then

                    m_Jiki_No = 1

                End If

                If Click_Jiki_No = 2 Then

                    m_Jiki_No = 2

                End If

                If Click_Jiki_No = 3 Then

                    m_Jiki_No = 3

                End If

                If Click_Jiki_No = 4 Then

                    m_Jiki_No = 1

                End If

                If Click_Jiki_No = 5 Then

                    m_Jiki_No = 2

                End If

                If Click_Jiki_No = 6 Then

                    m_Jiki_No = 3

                End If

                If Click_Jiki_No >= 7 Then

                    Click_Jiki_No = 0

                End If

            End If

        End If

    End Sub


    ''' <summary>
    ''' Places the ship so the cursor sits 90 px right of and 20 px below its drawn position; the
    ''' game's own movement code may still change it on the next tick.
    ''' </summary>
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
                                Handles MyBase.MouseMove

        If m_Mouse_Play_On = 1 Then

            ch_Jiki1_1_Px = e.X - 90
            ch_Jiki1_1_Py = e.Y - 20


        End If

    End Sub

    ''' <summary>
    ''' Toggles Tenmetu between 0 and 1, the same flag as F9 and F10; any value other than 0 becomes
    ''' 0.
    ''' </summary>
    Private Sub Form1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.DoubleClick

        If Tenmetu = 0 Then
            Tenmetu = 1
        Else
            Tenmetu = 0

        End If


    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles ExitToolStripMenuItem.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Restarts at the beginning of the opening when the item is checked, with data reset and
    ''' m_GameTime at -1600.
    ''' </summary>
    Private Sub GameStart2StageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles GameStart2StageToolStripMenuItem.Click

        If GameStart2StageToolStripMenuItem.Checked = True Then

            InitData1_1()
            m_Back_No = 0
            m_GameTime = -1600

        End If


    End Sub

    ''' <summary>
    ''' Sets m_Jiki_No only if the item ends up checked, then unchecks the other two either way;
    ''' unchecking the clicked item leaves m_Jiki_No unchanged.
    ''' </summary>
    Private Sub JikiType1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles JikiType1ToolStripMenuItem.Click

        If JikiType1ToolStripMenuItem.Checked = True Then

            m_Jiki_No = 1
        End If

        JikiType2ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False


    End Sub

    Private Sub JikiType2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles JikiType2ToolStripMenuItem.Click

        If JikiType2ToolStripMenuItem.Checked = True Then

            m_Jiki_No = 2
        End If

        JikiType1ToolStripMenuItem.Checked = False
        JikiType3ToolStripMenuItem.Checked = False


    End Sub

    Private Sub JikiType3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles JikiType3ToolStripMenuItem.Click

        If JikiType3ToolStripMenuItem.Checked = True Then

            m_Jiki_No = 3
        End If

        JikiType1ToolStripMenuItem.Checked = False
        JikiType2ToolStripMenuItem.Checked = False


    End Sub


    ''' <summary>
    ''' Applies the border only when checked, and always unchecks the opposite item.
    ''' </summary>
    Private Sub TitleBarOnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TitleBarOnToolStripMenuItem.Click

        If TitleBarOnToolStripMenuItem.Checked = True Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

        End If

        TitleBarOffToolStripMenuItem.Checked = False


    End Sub

    Private Sub TitleBarOffToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles TitleBarOffToolStripMenuItem.Click

        If TitleBarOffToolStripMenuItem.Checked = True Then

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        End If

        TitleBarOnToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Every tick advances m_GameTime by exactly 1, so the interval sets game speed and every
    ''' time-based cue. The other interval items are unchecked so only one appears selected.
    ''' </summary>
    Private Sub Timer5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Timer5ToolStripMenuItem.Click

        If Timer5ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 5
        End If
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer10ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Timer10ToolStripMenuItem.Click

        If Timer10ToolStripMenuItem.Checked = True Then
            Timer1.Interval = 10
        End If
        Timer5ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False

    End Sub


End Class
