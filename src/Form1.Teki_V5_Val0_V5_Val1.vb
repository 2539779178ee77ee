' Spawns, steers, moves, hit-tests and draws pools of rotated sprites that belong to enemy slots,
' with only the MJ_V3 pool drawn here. Every pool is a set of 2D arrays indexed by enemy slot
' (Kazu0, up to ch_Teki1_1_MAX) and sprite slot (Kazu1), with an active flag per sprite and a
' spawn counter per enemy. The expected order is Init once, then on each tick Set (counts and
' spawns through Put), Move (angle pattern, position, off-screen retirement, contact with the
' player) and Draw. Spawning, angle patterns and drawing only act while m_Back_No is in 1..7.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Teki1_1_MJ_V3_Robo0"

    ''' <summary>
    ''' Draws active MJ_V3 sprites for enemy slots 29–32 and 36–37 only. Each sprite gets its own
    ''' Graphics and Matrix, which are disposed right after its single DrawImage.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For Kazu0 As Integer = 29 To 32
                For Kazu1 As Integer = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                    If ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim rot As Drawing2D.Matrix = New Drawing2D.Matrix
                        ' The angle is dr converted from radians to degrees plus 180, then
                        ' truncated by CInt. Example: dr = π gives 360, a full turn that leaves
                        ' the image unrotated. The pivot is the sprite's own (x, y), so the image
                        ' turns in place.
                        rot.RotateAt(CInt(180 + ch_Teki1_1_MJ_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        ' The transform has to be set before DrawImage, so the destination
                        ' rectangle can be given unrotated and centred on (x, y).
                        g.Transform = rot

                        If Kazu0 >= 29 And Kazu0 <= 32 Then

                            ' The 54×24 source is taken from the image's top-left corner and drawn
                            ' unscaled, centred by the -27/-12 offsets (half of each size).
                            g.DrawImage(PicSt2_Robo0_2_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1) - 27), CInt(ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1) - 12)), New Size(54, 24)), New Rectangle(New Point(0, 0), New Size(54, 24)), GraphicsUnit.Pixel)

                        End If
                        ' The Graphics and Matrix are released on every iteration, so no GDI+
                        ' objects pile up across sprites or frames.
                        g.Dispose()
                        rot.Dispose()

                    End If
                Next
            Next

            For Kazu0 As Integer = 36 To 37
                For Kazu1 As Integer = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                    If ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim rot As Drawing2D.Matrix = New Drawing2D.Matrix
                        rot.RotateAt(CInt(180 + ch_Teki1_1_MJ_V3_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot

                        ' The 50×24 image is centred the same way, with half-width 25.
                        g.DrawImage(PicSt2_Sfs2_2_Op0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1) - 25), CInt(ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1) - 12)), New Size(50, 24)), New Rectangle(New Point(0, 0), New Size(50, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Returns the whole V5_Val0 pool to its idle state for every enemy slot. All sprites are
    ''' parked at (3830, 355) with zero speed, angle and timers, and marked inactive. Must run
    ''' before Set, so that counters start at 0 and Put finds free slots.
    ''' </summary>
    Public Sub InitTeki1_1_V5_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                ' These parking values match the ones Move writes when it retires a sprite, so
                ' every idle sprite sits at the same spot.
                ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = 355

                ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0

            Next
            ' Each enemy slot has its own spawn counter, which SetTeki1_1_V5_Val0_0_0 advances and
            ' compares with 5 + 5 * ie1.
            ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Only a free slot is filled; calling this on an active slot does nothing, so a live sprite is
    ''' never restarted. Position, speed and angle are set only for the enemy slots listed below. In
    ''' other cases the slot is still activated, but keeps whatever position, speed and angle it
    ''' already held.
    ''' </summary>
    Public Sub PutTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If (Kazu0 >= 29 And Kazu0 <= 32) Or Kazu0 = ch_Teki1_1_MAX Then
                    ' The start is offset from the enemy position by -167 in x and +99 in y.
                    ' Example: Px = 500, Py = 200 gives (333, 299).
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 213

                    ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ' With dx = dy = 16 and dr = π, each Move step shifts x by 16·cos π = -16 and
                    ' y by about 0. The band pattern in Move overwrites dr from the first tick.
                    ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If

                If Kazu0 = 34 Or Kazu0 = 35 Then
                    ' The constants reduce to x = Px - 135 - 4·Rt1_3 and y = Py + 17 + 2·Rt1_4, so
                    ' the start point follows those two per-enemy values.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 39 - 116 + 40 - 4 * ch_Teki1_1_Rt1_3(Kazu0)
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 + 25 + 38 - 20 + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 14
                    ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If

            ' drt restarts at 0, and Move increments it before applying the pattern, so the first
            ' pattern step sees drt = 1.
            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' The slot is flagged active last, after every field has been written.
            ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Spawns just the single slot ie1, on the counter value 5 + 5 * ie1.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' When the counter matches, one slot is spawned in each 20-wide band: ie1, 20+ie1, 40+ie1,
    ''' 60+ie1, 80+ie1. Move gives each band its own start angle, so one match launches a fan of
    ''' five. Example: ie1 = 3 fires at cnt = 20 into slots 3, 23, 43, 63, 83. The pool's MAX must
    ''' be at least 80 + ie1.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Each call advances the counter once and tests ie1 0..19. Fans therefore fire at counts 5,
    ''' 10, …, 100, and nothing fires from 101 to 200. The counter then wraps, giving a 200-call
    ''' cycle of 20 volleys spaced 5 calls apart. A slot still active from the previous cycle is
    ''' skipped by Put.
    ''' </summary>
    Public Sub SetTeki1_1_V5_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If (Kazu0 >= 29 And Kazu0 <= 32) Or (Kazu0 = 34 Or Kazu0 = 35) Or Kazu0 = ch_Teki1_1_MAX Then

                ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) += 1
                For ie1 As Integer = 0 To 19
                    Call Set_Put3_Teki1_1_V5_Val0_0_0(Kazu0, ie1)
                Next
                ' The reset comes after the spawn loop, and 200 never equals 5 + 5 * ie1 (at most
                ' 100), so the wrap cannot cost a volley.
                If ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Holds the heading at Suuji1 degrees while drt is 1..300. Once drt reaches 301 it is set to
    ''' 0, so the next Move, which adds 1, starts a fresh 300-tick period. Example: Suuji1 = 180
    ''' gives dr = π.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V5_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' For drt 1..5 the heading is fixed at Suuji1 degrees; for 6..300 it turns by Suuji2 degrees
    ''' per tick. At 301, drt goes back to 0 and the pattern restarts, snapping back to Suuji1.
    ''' Example: Suuji1 = 188, Suuji2 = -1 holds 188° for five ticks, reaches 183° at tick 10, and
    ''' -107° at tick 300.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V5_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' One simulation step for every active V5_Val0 sprite. It advances the timer and steers by
    ''' band, moves along dr, retires the sprite once it is far off-screen, and raises the player
    ''' contact flag on overlap.
    ''' </summary>
    Public Sub MoveTeki1_1_V5_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then

                    ' Only the steering depends on m_Back_No; movement, retirement and contact run
                    ' for every active sprite.
                    If m_Back_No >= 1 And m_Back_No <= 7 Then

                        ' The five bands start at 180°, 188°, 172°, 196° and 164°, a fan 8° apart
                        ' around 180°, and each band then curves by -1° per tick.
                        If Kazu0 >= 29 And Kazu0 <= 32 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1

                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 2, -1)
                            End If
                            If Kazu1 >= 40 And Kazu1 <= 59 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 2, -1)
                            End If
                            If Kazu1 >= 60 And Kazu1 <= 79 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 4, -1)
                            End If
                            If Kazu1 >= 80 And Kazu1 <= 99 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 4, -1)
                            End If

                        End If

                        If Kazu0 = 34 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1

                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 2, -1)
                            End If
                            If Kazu1 >= 40 And Kazu1 <= 59 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 2, -1)
                            End If
                            If Kazu1 >= 60 And Kazu1 <= 79 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 4, -1)
                            End If
                            If Kazu1 >= 80 And Kazu1 <= 99 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 4, -1)
                            End If

                        End If

                        ' Enemy slot 35 uses the same fan but turns +1° per tick, mirroring the
                        ' curve of slot 34.
                        If Kazu0 = 35 Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1

                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, +1)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 2, +1)
                            End If
                            If Kazu1 >= 40 And Kazu1 <= 59 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 2, +1)
                            End If
                            If Kazu1 >= 60 And Kazu1 <= 79 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 4, +1)
                            End If
                            If Kazu1 >= 80 And Kazu1 <= 99 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 4, +1)
                            End If

                        End If

                        If Kazu0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V5_Val0_0_0_drt(Kazu0, Kazu1) += 1

                            If Kazu1 >= 0 And Kazu1 <= 19 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180, -1)
                            End If
                            If Kazu1 >= 20 And Kazu1 <= 39 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 2, -1)
                            End If
                            If Kazu1 >= 40 And Kazu1 <= 59 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 2, -1)
                            End If
                            If Kazu1 >= 60 And Kazu1 <= 79 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 + 4 * 4, -1)
                            End If
                            If Kazu1 >= 80 And Kazu1 <= 99 Then
                                Call MovePtnTeki1_1_V5_Val0_0_0_n56(Kazu0, Kazu1, 180 - 4 * 4, -1)
                            End If

                        End If


                    End If

                    ' x uses dx with cos and y uses dy with sin. With both at 16 the speed is 16
                    ' px per tick. Example: dr = 188° moves x by about -15.84 and y by about
                    ' -2.23.
                    ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1))

                    ' A sprite is retired once x leaves (-60, B1280+60) or y leaves (-600, 1320).
                    ' Position and speed go back to the parking values from Init, but dr and drt
                    ' are left for the next Put to reset.
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) >= B1280 + 60 Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_V5_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' Sprites at x ≤ 0 are skipped by the contact test.
                    If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) > 0 Then

                        ' The test runs when the player is active or its contact flag is not
                        ' already set.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then


                            ' Contact uses the sprite centre as a point, inside the box
                            ' Px+30..Px+70 by Py+20..Py+40. Example: player at (100, 300) and
                            ' sprite at (140, 330) is a hit. The sprite stays active after a hit.
                            If ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If

                        End If

                    End If

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Draws active V5_Val0 sprites in three groups, each with its own image: slots 29–32, slots
    ''' 34–35, and slot ch_Teki1_1_MAX. Rotation and centring work as in the MJ_V3 draw.
    ''' </summary>
    Public Sub DrawTeki1_1_V5_Val0_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For Kazu0 As Integer = 29 To 32
                For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim rot As Drawing2D.Matrix = New Drawing2D.Matrix
                        rot.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot

                        ' Height and the top offset use the value of
                        ' ch_Teki1_1_Bakuhatuen1_1_0_MAX, and the source and destination have the
                        ' same size, so the image is drawn unscaled.
                        g.DrawImage(PicSt2_Robo0_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 26), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 32)), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New Rectangle(New Point(0, 0), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()

                    End If
                Next

            Next

            For Kazu0 As Integer = 34 To 35
                For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim rot As Drawing2D.Matrix = New Drawing2D.Matrix
                        rot.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot

                        ' Width here is the value of ch_Teki1_1_MAX for both the source and
                        ' destination rectangles, with a left offset of 28.
                        g.DrawImage(PicSt2_Sfs2_2_Op0_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 28), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 12)), New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()

                    End If
                Next

            Next

            ' This loop runs exactly once, for the enemy slot ch_Teki1_1_MAX.
            For Kazu0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val0_0_0_MAX
                    If ch_Teki1_1_V5_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim rot As Drawing2D.Matrix = New Drawing2D.Matrix
                        rot.RotateAt(CInt(180 + ch_Teki1_1_V5_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1))))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = rot

                        g.DrawImage(PicSt2_Robo0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val0_0_0_x(Kazu0, Kazu1) - 27), CInt(ch_Teki1_1_V5_Val0_0_0_y(Kazu0, Kazu1) - 12)), New Size(54, 24)), New Rectangle(New Point(0, 0), New Size(54, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        rot.Dispose()

                    End If
                Next

            Next
        End If


    End Sub

    ''' <summary>
    ''' Resets the V5_Val1 pool exactly as InitTeki1_1_V5_Val0_0_0 resets V5_Val0: parked at (3830,
    ''' 355), every field zeroed and inactive, and each per-enemy counter cleared.
    ''' </summary>
    Public Sub InitTeki1_1_V5_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_V5_Val1_0_0_MAX
                ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = 355

                ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val1_0_0_drt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

                ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 0

            Next
            ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Fills a free V5_Val1 slot the same way as the Val0 Put, except that the start point lies on
    ''' a circle around the enemy. The heading equals the angle used on that circle, so the sprite
    ''' launches outward along the radius.
    ''' </summary>
    Public Sub PutTeki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 29 And Kazu0 <= 32 Then
                    ' The constants reduce to x = Px - 44 + 210·cos θ and y = Py - 131 -
                    ' ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 210·sin θ, where θ = π - 0.5·Rtk1_2°. Example:
                    ' Rtk1_2 = 0 gives θ = π and x = Px - 254.
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 166 - 33 - 10 + 3 - 104 + 210 + 210 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 50 + 210 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants reduce to x = Px + 86 + 180·cos θ and y = Py - 231 + 3·Rt1_2 +
                    ' 3·Rt1_3 + 180·sin θ, where θ = π - 0.8·Rtk1_2°. Example: Rtk1_2 = 50 gives θ
                    ' = 140°, cos θ ≈ -0.766, so x ≈ Px - 51.9.
                    ch_Teki1_1_V5_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180 + 180 * Math.Cos(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V5_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 180 * Math.Sin(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V5_Val1_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val1_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V5_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
                End If
            End If

            ch_Teki1_1_V5_Val1_0_0_drt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V5_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ' As in the Val0 Put, the bookkeeping fields are reset and the slot is marked active
            ' even when neither enemy-slot branch matched.
            ch_Teki1_1_V5_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V5_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V5_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Spawns the single Val1 slot ie1 when its counter reaches 5 + 5 * ie1.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Spawns the five-slot fan ie1, 20+ie1, …, 80+ie1 on the same counter test, so the Val1 MAX
    ''' must also be at least 80 + ie1.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V5_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V5_Val1_0_0(Kazu0, 80 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same 200-call cycle of 20 volleys as the Val0 Set. Only enemy slots 29–32 and
    ''' ch_Teki1_1_MAX take part; slots 34 and 35 do not.
    ''' </summary>
    Public Sub SetTeki1_1_V5_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If (Kazu0 >= 29 And Kazu0 <= 32) Or Kazu0 = ch_Teki1_1_MAX Then

                ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) += 1
                For ie1 As Integer = 0 To 19
                    Call Set_Put3_Teki1_1_V5_Val1_0_0(Kazu0, ie1)
                Next
                If ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V5_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same fixed-heading pattern as the Val0 version, applied to the Val1 arrays.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V5_Val1_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same two-phase pattern as the Val0 n56, applied to the Val1 arrays: Suuji1 degrees for drt
    ''' 1..5, then Suuji2 degrees per tick up to 300, then the timer resets.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V5_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V5_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

#End Region

End Class
