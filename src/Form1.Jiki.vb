' Moves and draws the player craft Jiki1_1 one tick at a time, all through Form1 fields shared
' with other partial files. MoveJiki1_1 reads m_GameTime and m_Back_No and updates the craft
' position, the option positions, the animation counters and the BonBon sequence. DisplayJiki1_1_1
' then paints the craft onto a bitmap from those same fields, so it shows whatever MoveJiki1_1
' last wrote and should run after it in a tick. The movement is scripted by m_GameTime windows:
' reset and an off-screen entry up to tick 260, player-driven movement from 201 to 8000, and an
' accelerating exit from 8001 to 8600. InitJiki1_1Shot1_1 sets every shot slot to an idle, parked
' state.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "自機 _ 座標 _ 変数"
#End Region

#Region "Components"
#End Region

    ''' <summary>
    ''' Advances Jiki1_1 by one tick. Blocks run in source order, and later blocks overwrite earlier
    ''' writes to the same field in the same call, so reordering them changes the result. At tick
    ''' 200, for example, the reset sets Px to 100 but the m_Back_No 1 to 10 block below moves it to
    ''' -800.
    ''' </summary>
    Public Sub MoveJiki1_1()
        ' On stage 0 the full reset fires at tick -400, placing the craft at (-200, 330) and
        ' marking it active. BkfCt1_2 and BkfCnt1_2 are not in this list, so their cycle phase
        ' carries across resets.
        If m_Back_No = 0 Then
            If m_GameTime = -400 Then
                ch_Jiki1_1_Px = -200
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0
                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0
                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Active = 1
            End If
        End If
        ' For later stages the reset fires at tick 200. For m_Back_No 1 to 10 the Px of 100 set
        ' here is overwritten with -800 further down in this same call, so the craft starts off
        ' screen.
        If m_Back_No >= 1 Then
            If m_GameTime = 200 Then
                ch_Jiki1_1_Px = 100
                ch_Jiki1_1_Py = 330
                ch_Jiki1_1_Dx = 0
                ch_Jiki1_1_Dy = 0
                ch_Jiki1_1_Sx1_1 = 0
                ch_Jiki1_1_Sx1_2 = 0
                ch_Jiki1_1_Sy1_1 = 0
                ch_Jiki1_1_Sy1_2 = 0
                ch_Jiki1_1_BkfCt1_1 = 0
                ch_Jiki1_1_BkfCnt1_1 = 0
                ch_Jiki1_1_BonBon = 0
                ch_Jiki1_1_BonBon_Cnt = 0
                ch_Jiki1_1_BonBon2 = 0
                ch_Jiki1_1_BonBon2_Cnt = 0
                ch_Jiki1_1_Acnt = 0
                ch_Jiki1_1_Acn = 0
                ch_Jiki1_1_Active = 1
            End If
        End If
        If ch_Jiki1_1_Active >= 1 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Nested under the active test, so this start point only applies if
                ' ch_Jiki1_1_Active is already at least 1. Neither reset above fires at tick -401.
                If m_GameTime = -401 Then
                    ch_Jiki1_1_Px = -200
                    ch_Jiki1_1_Py = 330
                    ch_Jiki1_1_Dx = 10
                End If
                ' The craft slides right 10 pixels per tick over 102 ticks. Starting from -200 at
                ' tick -401, Px ends near 820, and no right clamp applies in this window.
                If m_GameTime >= -401 And m_GameTime <= -300 Then
                    ch_Jiki1_1_Dx = 10
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
                ' Ticks 60 to 199 move the craft right 12 pixels per tick, 1680 pixels in all,
                ' before the jump at tick 200.
                If m_GameTime >= 60 And m_GameTime <= 199 Then
                    ch_Jiki1_1_Dx = 12
                    ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                    ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                End If
                If m_GameTime = 200 Then
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If
            End If
            ' The condition reduces to m_Back_No 1 to 10. Px is -800 at tick 200, and from 201 to
            ' 260 Dx is 15, which the shared step below adds each tick. If Keys_Down_Set leaves Dx
            ' alone, 60 ticks give -800 + 900 = 100, and Dx is zeroed at tick 261.
            If m_Back_No >= 1 And m_Back_No <= 10 Or m_Back_No >= 1 And m_Back_No <= 7 Then
                If m_GameTime = 200 Then
                    ch_Jiki1_1_Px = -800
                    ch_Jiki1_1_Py = 330
                End If
                If m_GameTime >= 201 And m_GameTime <= 260 Then
                    If m_Back_No >= 1 And m_Back_No <= 10 Or m_Back_No >= 1 And m_Back_No <= 7 Then
                        ch_Jiki1_1_Dx = 15
                    End If
                End If
                If m_GameTime = 261 Then
                    ch_Jiki1_1_Dx = 0
                End If
            End If
            ' The condition reduces to m_Back_No 1 to 7. Options are placed only for m_Jiki_No 2
            ' (two options) and 3 (four options). They are computed before this tick's position
            ' step at the end, so they use the previous Px and Py.
            If m_Back_No >= 1 And m_Back_No <= 6 Or m_Back_No >= 1 And m_Back_No <= 7 Then
                If m_GameTime >= -401 And m_GameTime <= 6800 Then
                    If m_Jiki_No = 2 Then
                        If m_GameTime >= -401 And m_GameTime <= 300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                        End If
                        ' Ticks 301 to 400 spread the pair one pixel per tick in opposite
                        ' directions. At tick 351 they sit at Py+15-50 and Py+15+50, reach ±99 at
                        ' tick 400, then hold ±100 from tick 401.
                        If m_GameTime >= 301 And m_GameTime <= 400 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + (m_GameTime - 301)
                        End If
                        If m_GameTime >= 401 And m_GameTime <= 500 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100
                        End If
                        If m_GameTime >= 501 And m_GameTime <= 5200 Then
                            ' Each option circles a centre at (Px+30, Py+15∓100) with radius 16,
                            ' at 3 degrees per tick, so one turn takes 120 ticks. Option 1 negates
                            ' the angle and turns the other way. At tick 531 the angle is 90
                            ' degrees, putting option 0 at (Px+30, Py-69). CInt rounds the result.
                            ch_Jiki1_1_Op1_1_Px(0) = CInt(ch_Jiki1_1_Px + 30 + 16 * Math.Cos(3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(0) = CInt(ch_Jiki1_1_Py + 15 - 100 + 16 * Math.Sin(3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Px(1) = CInt(ch_Jiki1_1_Px + 30 + 16 * Math.Cos(-3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(1) = CInt(ch_Jiki1_1_Py + 15 + 100 + 16 * Math.Sin(-3 * (m_GameTime - 501) * Math.PI / 180))
                        End If
                        If m_GameTime >= 5201 And m_GameTime <= 5300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = CInt(ch_Jiki1_1_Px + 30 + 10 * Math.Cos(492.1828490624009))
                            ' The cos and sin arguments here are constants, so the 10-pixel offset
                            ' stays fixed while the vertical term closes one pixel per tick.
                            ' Option 0 moves from Py+15-100 at tick 5201 to Py+15-1 at tick 5300
                            ' (plus that offset), then snaps to Py+15 at tick 5301.
                            ch_Jiki1_1_Op1_1_Py(0) = CInt(ch_Jiki1_1_Py + 15 - 100 + (m_GameTime - 5201) + 10 * Math.Sin(492.1828490624009))
                            ch_Jiki1_1_Op1_1_Px(1) = CInt(ch_Jiki1_1_Px + 30 + 10 * Math.Cos(-492.1828490624009))
                            ch_Jiki1_1_Op1_1_Py(1) = CInt(ch_Jiki1_1_Py + 15 + 100 - (m_GameTime - 5201) + 10 * Math.Sin(-492.1828490624009))
                        End If
                        If m_GameTime >= 5301 And m_GameTime <= 6800 Then
                            ' From tick 5301 to 6800 both options rest at the attachment point.
                            ' Outside -401 to 6800 nothing here updates them, so they keep their
                            ' last values.
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                        End If
                    End If
                    If m_Jiki_No = 3 Then
                        If m_GameTime >= -401 And m_GameTime <= 300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15
                        End If
                        If m_GameTime >= 301 And m_GameTime <= 400 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ' The outer pair, options 2 and 3, attaches at Px+0 and spreads two
                            ' pixels per tick, reaching ±198 at tick 400 and ±200 from tick 401.
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 2 * (m_GameTime - 301)
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 2 * (m_GameTime - 301)
                        End If
                        If m_GameTime >= 401 And m_GameTime <= 500 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15 - 100
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15 + 100
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15 - 200
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15 + 200
                        End If
                        If m_GameTime >= 501 And m_GameTime <= 5200 Then
                            ch_Jiki1_1_Op1_1_Px(0) = CInt(ch_Jiki1_1_Px + 30 + 16 * Math.Cos(3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(0) = CInt(ch_Jiki1_1_Py + 15 - 100 + 16 * Math.Sin(3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Px(1) = CInt(ch_Jiki1_1_Px + 30 + 16 * Math.Cos(-3 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(1) = CInt(ch_Jiki1_1_Py + 15 + 100 + 16 * Math.Sin(-3 * (m_GameTime - 501) * Math.PI / 180))
                            ' The outer pair orbits at 6 degrees per tick, one turn every 60
                            ' ticks, which is twice the inner pair's rate. Options 2 and 3 turn in
                            ' opposite directions.
                            ch_Jiki1_1_Op1_1_Px(2) = CInt(ch_Jiki1_1_Px + 0 + 16 * Math.Cos(6 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(2) = CInt(ch_Jiki1_1_Py + 15 - 200 + 16 * Math.Sin(6 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Px(3) = CInt(ch_Jiki1_1_Px + 0 + 16 * Math.Cos(-6 * (m_GameTime - 501) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(3) = CInt(ch_Jiki1_1_Py + 15 + 200 + 16 * Math.Sin(-6 * (m_GameTime - 501) * Math.PI / 180))
                        End If
                        If m_GameTime >= 5201 And m_GameTime <= 5300 Then
                            ch_Jiki1_1_Op1_1_Px(0) = CInt(ch_Jiki1_1_Px + 30 + 10 * Math.Cos(246.09142453120046))
                            ch_Jiki1_1_Op1_1_Py(0) = CInt(ch_Jiki1_1_Py + 15 - 100 + (m_GameTime - 5201) + 10 * Math.Sin(246.09142453120046))
                            ch_Jiki1_1_Op1_1_Px(1) = CInt(ch_Jiki1_1_Px + 30 + 10 * Math.Cos(-246.09142453120046))
                            ch_Jiki1_1_Op1_1_Py(1) = CInt(ch_Jiki1_1_Py + 15 + 100 - (m_GameTime - 5201) + 10 * Math.Sin(-246.09142453120046))
                            ' In this window the outer pair's X terms still rotate at 6 degrees
                            ' per tick with radius 10. Their Y terms use a constant argument and
                            ' close two pixels per tick, from ∓200 to ∓2 at tick 5300.
                            ch_Jiki1_1_Op1_1_Px(2) = CInt(ch_Jiki1_1_Px + 0 + 10 * Math.Cos(6 * (m_GameTime - 5201) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(2) = CInt(ch_Jiki1_1_Py + 15 - 200 + 2 * (m_GameTime - 5201) + 10 * Math.Sin(492.1828490624009))
                            ch_Jiki1_1_Op1_1_Px(3) = CInt(ch_Jiki1_1_Px + 0 + 10 * Math.Cos(-6 * (m_GameTime - 5201) * Math.PI / 180))
                            ch_Jiki1_1_Op1_1_Py(3) = CInt(ch_Jiki1_1_Py + 15 + 200 - 2 * (m_GameTime - 5201) + 10 * Math.Sin(-492.1828490624009))
                        End If
                        If m_GameTime >= 5301 And m_GameTime <= 6800 Then
                            ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 30
                            ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 15
                            ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 0
                            ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 15
                        End If
                    End If
                End If
            End If
            ' This range overlaps the block above at m_Back_No 7. Because it runs later it
            ' overwrites the orbit positions, so on stage 7 the options stay fixed at Px+61. For
            ' m_Jiki_No 3 all four options share one point.
            If m_Back_No >= 7 And m_Back_No <= 10 Then
                If m_GameTime >= -401 And m_GameTime <= 6800 Then
                    If m_Jiki_No = 2 Then
                        ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 16
                        ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 16
                    End If
                    If m_Jiki_No = 3 Then
                        ch_Jiki1_1_Op1_1_Px(0) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(0) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(1) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(1) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(2) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(2) = ch_Jiki1_1_Py + 8
                        ch_Jiki1_1_Op1_1_Px(3) = ch_Jiki1_1_Px + 61
                        ch_Jiki1_1_Op1_1_Py(3) = ch_Jiki1_1_Py + 8
                    End If
                End If
            End If
            ' From tick 201 to 8000 the position step runs between Keys_Down_Set and Keys_Up_Set,
            ' so the Dx and Dy applied are whatever is current after Keys_Down_Set runs.
            If m_GameTime >= 201 And m_GameTime <= 8000 Then
                Keys_Down_Set()
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
                Keys_Up_Set()
            End If
            ' Each tick adds one more pixel on top of Dx. With Dx at 0 the craft moves 0 pixels at
            ' tick 8001, 10 at tick 8011 and 599 at tick 8600. The right clamp no longer applies,
            ' so Px can pass 800.
            If m_GameTime >= 8001 And m_GameTime <= 8600 Then
                ch_Jiki1_1_Px += ch_Jiki1_1_Dx + (m_GameTime - 8001)
                ch_Jiki1_1_Py += ch_Jiki1_1_Dy
            End If
            ' The left clamp starts only at tick 261, so the entry run from -800 during ticks 201
            ' to 260 is not pinned to 0.
            If m_GameTime >= 261 Then
                If ch_Jiki1_1_Px <= 0 Then ch_Jiki1_1_Px = 0
            End If
            If m_GameTime >= 201 And m_GameTime <= 8000 Then
                If ch_Jiki1_1_Px >= 800 Then ch_Jiki1_1_Px = 800
            End If
            ' The vertical clamp to 0..670 holds on every tick while the craft is active.
            If ch_Jiki1_1_Py <= 0 Then ch_Jiki1_1_Py = 0
            If ch_Jiki1_1_Py >= 670 Then ch_Jiki1_1_Py = 670
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' BkfCt1_1 runs a 20-tick cycle: ticks 1 to 10 raise BkfCnt1_1, ticks 11 to 20
                ' lower it, and the cycle restarts at 20. Starting from 0, BkfCnt1_1 swings 0 to
                ' 10 and back, which the draw code turns into an image 0 to 80 pixels wide.
                If ch_Jiki1_1_BkfCt1_1 >= 0 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                    ch_Jiki1_1_BkfCt1_1 += 1
                End If
                If ch_Jiki1_1_BkfCt1_1 >= 1 And ch_Jiki1_1_BkfCt1_1 <= 10 Then
                    ch_Jiki1_1_BkfCnt1_1 += 1
                End If
                If ch_Jiki1_1_BkfCt1_1 >= 11 And ch_Jiki1_1_BkfCt1_1 <= 20 Then
                    ch_Jiki1_1_BkfCnt1_1 -= 1
                End If
                If ch_Jiki1_1_BkfCt1_1 >= 20 Then ch_Jiki1_1_BkfCt1_1 = 0
            End If
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' BkfCt1_2 runs an 80-tick cycle that moves BkfCnt1_2 up for 20 ticks, down for
                ' 40, then up for 20. The value goes from its start to +20, down to -20, and back
                ' to its start.
                If ch_Jiki1_1_BkfCt1_2 >= 0 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                    ch_Jiki1_1_BkfCt1_2 += 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 1 And ch_Jiki1_1_BkfCt1_2 <= 20 Then
                    ch_Jiki1_1_BkfCnt1_2 += 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 21 And ch_Jiki1_1_BkfCt1_2 <= 40 Then
                    ch_Jiki1_1_BkfCnt1_2 -= 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 41 And ch_Jiki1_1_BkfCt1_2 <= 60 Then
                    ch_Jiki1_1_BkfCnt1_2 -= 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 61 And ch_Jiki1_1_BkfCt1_2 <= 80 Then
                    ch_Jiki1_1_BkfCnt1_2 += 1
                End If
                If ch_Jiki1_1_BkfCt1_2 >= 80 Then ch_Jiki1_1_BkfCt1_2 = 0
            End If
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' When Tenmetu is 0 both frame counters reset, so the next time Tenmetu is 1 the
                ' cycle starts from frame 0.
                If Tenmetu = 0 Then
                    ch_Jiki1_1_Acn = 0
                    ch_Jiki1_1_Acnt = 0
                End If
                If Tenmetu = 1 Then
                    ' With Tenmetu at 1, Acnt counts 1 to 10 and Acn follows it for 1 to 9. On the
                    ' tenth tick both return to 0, so Acn cycles 0 to 9 and selects one of ten
                    ' 60-pixel rows in the frame strip.
                    If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 10 Then
                        ch_Jiki1_1_Acnt += 1
                    End If
                    If ch_Jiki1_1_Acnt >= 0 And ch_Jiki1_1_Acnt <= 9 Then
                        ch_Jiki1_1_Acn += 1
                    End If
                    If ch_Jiki1_1_Acnt >= 10 Then
                        ch_Jiki1_1_Acn = 0
                        ch_Jiki1_1_Acnt = 0
                    End If
                End If
            End If
        End If
        ' This runs whatever ch_Jiki1_1_Active holds, and only while m_Muteki_On is 0.
        If m_Muteki_On = 0 Then
            ' A nonzero BonBon starts an 80-tick sequence. On tick 21 m_Jiki_Suu is decremented
            ' once. If it reaches 0, the sequence clears and Active becomes 2, which still passes
            ' the ≥1 test above, and m_Bladesuu is not raised. Otherwise the sequence ends at tick
            ' 80 and adds one to m_Bladesuu.
            If ch_Jiki1_1_BonBon > 0 Then
                If ch_Jiki1_1_BonBon_Cnt >= 0 And ch_Jiki1_1_BonBon_Cnt <= 80 Then
                    ch_Jiki1_1_BonBon_Cnt += 1
                End If
                If ch_Jiki1_1_BonBon_Cnt = 21 Then
                    m_Jiki_Suu -= 1
                    If m_Jiki_Suu = 0 Then
                        ch_Jiki1_1_BonBon_Cnt = 0
                        ch_Jiki1_1_BonBon = 0
                        ch_Jiki1_1_Active = 2
                        ch_GameOver_Scnt = 0
                    End If
                End If
                If ch_Jiki1_1_BonBon_Cnt >= 80 Then
                    ch_Jiki1_1_BonBon_Cnt = 0
                    ch_Jiki1_1_BonBon = 0
                    m_Bladesuu += 1
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' For m_Jiki_No 1 to 3, the exhaust image is drawn first so the body covers it. Its width is 8
    ''' × BkfCnt1_1 and its left edge is Px+13 minus that width, so it grows leftward from a fixed
    ''' point. Any other m_Jiki_No draws nothing. The Using block disposes g.
    ''' </summary>
    Public Sub DisplayJiki1_1_1(ByVal CanvasWork As Bitmap)
        Using g As Graphics = Graphics.FromImage(CanvasWork)
        If m_Jiki_No = 1 Then
            g.DrawImage(PicJiki01_Bkf01.Image, ch_Jiki1_1_Px - 8 * ch_Jiki1_1_BkfCnt1_1 + 13, ch_Jiki1_1_Py + 16, 8 * ch_Jiki1_1_BkfCnt1_1, 38)
            If Tenmetu = 1 Then
                ' With Tenmetu at 1 the body comes from a vertical frame strip. The source
                ' rectangle is the 120×60 cell at y = 60 × Acn, so Acn 3 reads rows 180 to 239.
                g.DrawImage(PicJiki01t.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)), GraphicsUnit.Pixel)
            Else
                g.DrawImage(PicJiki01.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
            End If
        End If
        If m_Jiki_No = 2 Then
            g.DrawImage(PicJiki02_Bkf01.Image, ch_Jiki1_1_Px - 8 * ch_Jiki1_1_BkfCnt1_1 + 13, ch_Jiki1_1_Py + 6, 8 * ch_Jiki1_1_BkfCnt1_1, 40)
            If Tenmetu = 1 Then
                g.DrawImage(PicJiki02t.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)), GraphicsUnit.Pixel)
            Else
                g.DrawImage(PicJiki02.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
            End If
        End If
        If m_Jiki_No = 3 Then
            g.DrawImage(PicJiki03_Bkf01.Image, ch_Jiki1_1_Px - 8 * ch_Jiki1_1_BkfCnt1_1 + 13, ch_Jiki1_1_Py + 6, 8 * ch_Jiki1_1_BkfCnt1_1, 50)
            If Tenmetu = 1 Then
                g.DrawImage(PicJiki03t.Image, New Rectangle(New Point(ch_Jiki1_1_Px, ch_Jiki1_1_Py), New Size(120, 60)), New Rectangle(New Point(0, 60 * ch_Jiki1_1_Acn), New Size(120, 60)), GraphicsUnit.Pixel)
            Else
                g.DrawImage(PicJiki03.Image, ch_Jiki1_1_Px, ch_Jiki1_1_Py, 120, 60)
            End If
        End If
        End Using
    End Sub

    ''' <summary>
    ''' Sets every shot slot from 0 to ch_Jiki1_1_Shot1_1_MAX inclusive to idle, so each array needs
    ''' MAX+1 entries. Position -5550 parks idle shots far outside the 0 to 800 range used for the
    ''' craft.
    ''' </summary>
    Public Sub InitJiki1_1Shot1_1()
        Dim a As Integer
        For a = 0 To ch_Jiki1_1_Shot1_1_MAX
            ch_Jiki1_1_Shot1_1_Px(a) = -5550
            ch_Jiki1_1_Shot1_1_Py(a) = -5550
            ch_Jiki1_1_Shot1_1_Dx(a) = 0
            ch_Jiki1_1_Shot1_1_Dy(a) = 0
            ch_Jiki1_1_Shot1_1_Active(a) = 0
            ch_Jiki1_1_Shot1_1_Stf(a) = 0
            ch_Jiki1_1_Shot1_1_Ant(a) = 0
            ch_Jiki1_1_Shot1_1_Drt(a) = 0
            ch_Jiki1_1_Shot1_1_Dr(a) = 0
            Dim b As Integer
            ' Stb is two-dimensional, holding one entry per shot slot and per index 0 to
            ' ch_Teki1_1_MAX, and every entry is zeroed.
            For b = 0 To ch_Teki1_1_MAX
                ch_Jiki1_1_Shot1_1_Stb(a, b) = 0
            Next
        Next
        ' These two counters are reset once after the loop, not once per slot.
        ch_Jiki1_1_Shot1_1_Py_Ft = 0
        ch_Jiki1_1_Shot1_1_Py_St = 0
    End Sub
End Class
