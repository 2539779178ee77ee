' Spawns, steers, moves, hit-tests and draws rotated projectile sprites. Their state lives in
' parallel arrays indexed by a group number (first index) and a slot (second index), and nearly
' every step runs only when m_Back_No is 1 to 7. Init parks every slot off-screen and zeroes each
' group's spawn counter. Each call to Set advances group 33's counter and, through Set_Put3, calls
' Put to activate three slots at fixed counts; Move then steers, advances, retires and hit-tests
' every active slot, and Draw renders the active ones onto a bitmap. The MJ arrays mirror the
' BW_U_V3 ones with the spawn angle's sign flipped, and the Bw_D_V1 draw routine renders another
' array family across several groups.
Partial Public Class Form1
    Inherits Form


    ''' <summary>
    ''' Draws active Bw_D_V1 slots for groups 3–6, 12–18, 20, 24, 26 and 28 only; each group range
    ''' picks its own sprite and size.
    ''' </summary>
    Sub DrawTeki1_1_Bw_D_V1_Val0_0_0(CanvasWork As Bitmap)
        Dim ie0 As Integer
        Dim ie1 As Integer
        Dim g As Graphics
        Dim myMatrix As Drawing2D.Matrix

        ' Outside m_Back_No 1..7 nothing at all is drawn, even for active slots.
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            For ie0 = 3 To 6
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        ' Converts heading dr from radians to degrees, adds a half-turn and rounds
                        ' to a whole degree with CInt, then pivots about the slot's own point so
                        ' the sprite turns in place. Example: dr = π/2 gives 270 degrees, and dr =
                        ' 0 gives 180.
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        ' A new Graphics is made per sprite so each gets its own transform; it and
                        ' the matrix are disposed straight after the draw.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' The destination is offset by half its 36×20 size so the sprite's centre
                        ' lands on (x, y), the same point the rotation pivots on; the source
                        ' copies the image's top-left 36×20 pixels unscaled.
                        g.DrawImage(PicZak1y_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 18.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 10.0#)), New Size(36, 20)), New Rectangle(New Point(0, 0), New Size(36, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

            For ie0 = 12 To 18
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        ' Within 12–18, groups 12–17 use the 48×24 sprite and group 18 alone uses
                        ' the 46×20 one.
                        If (ie0 >= 12) And (ie0 <= 17) Then
                            g.DrawImage(PicZak2y_Val05.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 24.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 12.0#)), New Size(48, 24)), New Rectangle(New Point(0, 0), New Size(48, 24)), GraphicsUnit.Pixel)
                        End If

                        If ie0 = 18 Then
                            g.DrawImage(PicSt2_Sfs0_1_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 23.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 10.0#)), New Size(46, 20)), New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0


            For ie0 = 20 To 20
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' Group 20 uses a 54×20 sprite, centred the same way.
                        g.DrawImage(PicSt2_Sfs0_0_Op0_0_Val02.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 27.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 10.0#)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0


            For ie0 = 24 To 24
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        g.DrawImage(PicSt2_Sfs1_5_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 30.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 12.0#)), New Size(60, 24)), New Rectangle(New Point(0, 0), New Size(60, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

            For ie0 = 26 To 26
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' Width for both rectangles comes from ch_Teki1_1_MAX, while the left
                        ' offset stays at 28 pixels.
                        g.DrawImage(PicSt2_Sfs1_0_Op0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 28.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 12.0#)), New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

            For ie0 = 28 To 28
                For ie1 = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' Groups 26 and 28 draw with the same sprite, size and offsets.
                        g.DrawImage(PicSt2_Sfs1_0_Op0_0_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_x(ie0, ie1) - 28.0#), CInt(ch_Teki1_1_Bw_D_V1_Val0_0_0_y(ie0, ie1) - 12.0#)), New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next ie1
            Next ie0

        End If

    End Sub


    ''' <summary>
    ''' Resets every slot of every group: parks it at (3830, 355) with zero speed and heading,
    ''' clears its timers and flags, marks it inactive, and zeroes each group's spawn counter so Set
    ''' starts its cycle from 0.
    ''' </summary>
    Sub InitTeki1_1_BW_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_BW_U_V3_Val0_0_0_MAX
                ' The parking x lies beyond 1340, the right edge past which Move retires slots.
                ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) = 3830.0#
                ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) = 355.0#
                ch_Teki1_1_BW_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_U_V3_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub

    ''' <summary>
    ''' Activates slot (Kazu0, Kazu1) only if it is free; calling it on a slot already in flight
    ''' changes nothing.
    ''' </summary>
    Sub PutTeki1_1_BW_U_V3_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_BW_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                ' Only group 33 gets a computed spawn point and speed; other groups still become
                ' active below but keep whatever position, speed and heading the slot held, such
                ' as the parked values from Init.
                If Kazu0 = 33 Then
                    ' The spawn point sits 278 pixels from the origin (Px − 80, Py − 103) along
                    ' the angle −0.8·Rtk1_2 degrees. Example: Rtk1_2 = 0 gives (Px + 198, Py −
                    ' 103); Rtk1_2 = 50 gives −40°, about (Px + 133, Py − 282).
                    ch_Teki1_1_BW_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 278.0# * Math.Cos(-0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                    ch_Teki1_1_BW_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 - 118 + 278.0# * Math.Sin(-0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                    ' Equal x and y speeds make the bullet travel 14 pixels per Move along its
                    ' heading.
                    ch_Teki1_1_BW_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
                    ' The initial heading equals the spawn angle, pointing radially outward, but
                    ' Move overwrites it on the bullet's first tick.
                    ch_Teki1_1_BW_U_V3_Val0_0_0_dr(Kazu0, Kazu1) = -0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#
                End If
            End If

            ' drt starts at 0 so the first Move, which increments before steering, sees 1 and
            ' enters the opening phase of the pattern.
            ch_Teki1_1_BW_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Spawns the single slot ie1 when the group's counter reaches 5 + 5·ie1, for example slot 3 at
    ''' count 20.
    ''' </summary>
    Sub Set_Put1_Teki1_1_BW_U_V3_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_U_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same trigger as Set_Put1 but activates three slots 20 apart, one in each of the ranges 0–19,
    ''' 20–39 and 40–59 that Move steers at different base angles. Example: count 35 matches ie1 = 6
    ''' and fills slots 6, 26 and 46.
    ''' </summary>
    Sub Set_Put3_Teki1_1_BW_U_V3_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_U_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_BW_U_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_BW_U_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Advances the group-33 counter once per call and tests all 20 triggers, so volleys of three
    ''' fire at counts 5, 10, …, 100, none from 101 to 199, and the cycle is 200 calls long. Any
    ''' other group, or m_Back_No outside 1..7, leaves the counter untouched.
    ''' </summary>
    Sub SetTeki1_1_BW_U_V3_Val0_0_0(Kazu0 As Integer)
        Dim ie1 As Integer

        If (m_Back_No >= 1) And (m_Back_No <= 7) And (Kazu0 = 33) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_BW_U_V3_Val0_0_0(Kazu0, ie1)
            Next ie1
            ' Wrapping happens after the trigger loop, so count 200 is tested (matching nothing)
            ' before the next call sees 1.
            If ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Holds the heading at Suuji1 degrees for drt 1–300, then sets drt back to 0 at 301 or more;
    ''' the caller's next increment restarts at 1, so the hold repeats. At drt 0, dr is left alone.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_U_V3_Val0_0_0_n24_25(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If

        If ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Three phases by drt: 1–5 sets dr to Suuji1 degrees, 6–300 turns it by Suuji2 degrees each
    ''' call, and 301 or more wraps drt to 0. Example: Suuji1 = 90 and Suuji2 = 2 give 90° at drt 5
    ''' and 100° at drt 10.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_U_V3_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 6) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0#
        End If

        If ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Like n56 with a shorter hold (drt 1–3), then a turn by Suuji2 per call from drt 4 up to
    ''' ch_Teki1_1_Bkf1_1_Hn1_1_MAX, a turn by Suuji3 per call from drt 24 to 400, and a wrap at
    ''' 401. Where the two turning ranges overlap, both turns apply in the same call.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_U_V3_Val0_0_0_n56_p2(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer, Suuji3 As Integer)

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 4) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0#
        End If

        If (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 24) And (ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180.0#
        End If

        If ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of every group once: it steers group 33, moves along dr, retires
    ''' slots that leave the play area, then tests for a hit on the player.
    ''' </summary>
    Sub MoveTeki1_1_BW_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_BW_U_V3_Val0_0_0_MAX

                If ch_Teki1_1_BW_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                        If ie0 = 33 Then
                            ' Incrementing before steering means the pattern sees drt = 1 on the
                            ' first tick after Put.
                            ch_Teki1_1_BW_U_V3_Val0_0_0_drt(ie0, ie1) += 1
                            ' The three slot ranges of one volley get base headings of 320, 328
                            ' and 312 degrees minus 0.8·Rtk1_2, so they fan out 8 degrees apart;
                            ' after the hold all turn −7 degrees per tick, and Suuji3 = 0 adds
                            ' nothing. Example: Rtk1_2 = 10 gives 312°, 320° and 304°.
                            If (ie1 >= 0) And (ie1 <= 19) Then
                                MovePtnTeki1_1_BW_U_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(320.0# - 0.8 * ch_Teki1_1_Rtk1_2(ie0)), -7, 0)
                            End If
                            If (ie1 >= 20) And (ie1 <= 39) Then
                                MovePtnTeki1_1_BW_U_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(328.0# - 0.8 * ch_Teki1_1_Rtk1_2(ie0)), -7, 0)
                            End If
                            If (ie1 >= 40) And (ie1 <= 59) Then
                                MovePtnTeki1_1_BW_U_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(312.0# - 0.8 * ch_Teki1_1_Rtk1_2(ie0)), -7, 0)
                            End If
                        End If
                    End If


                    ' Steps by dx·cos(dr) and dy·sin(dr); with screen y pointing down, dr = 0
                    ' moves 14 pixels right and a positive dr bends the path downward.
                    ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_BW_U_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_BW_U_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1))

                    ' Retires a slot once it reaches x ≤ −60 or ≥ 1340, or y ≤ −600 or ≥ 1320,
                    ' parking it and zeroing its speed so Put can reuse it.
                    If ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) = 3830.0#
                        ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) = 355.0#
                        ch_Teki1_1_BW_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_U_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    ' The hit test runs in the same pass, after the bounds check, on the slot's
                    ' updated position.
                    If ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' Tested when the player is active or not yet marked hit; a hit only sets
                        ' ch_Jiki1_1_BonBon to 1 and leaves the bullet flying.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans Px + 30 to Px + 70 and Py + 20 to Py + 40, a 40×20
                            ' area inclusive at both ends.
                            If ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next ie1
        Next ie0

    End Sub

    ''' <summary>
    ''' Draws group 33's active BW_U_V3 slots with the 66×28 sprite centred on (x, y), turned by the
    ''' heading plus a half-turn, only when m_Back_No is 1..7.
    ''' </summary>
    Sub DrawTeki1_1_BW_U_V3_Val0_0_0(CanvasWork As Bitmap)
        Dim ie0 As Integer
        Dim ie1 As Integer
        Dim g As Graphics
        Dim myMatrix As Drawing2D.Matrix


        If (m_Back_No >= 1) And (m_Back_No <= 7) Then

            For ie0 = 33 To 33
                For ie1 = 0 To ch_Teki1_1_BW_U_V3_Val0_0_0_MAX
                    If ch_Teki1_1_BW_U_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                        myMatrix = New Drawing2D.Matrix
                        myMatrix.RotateAt(CInt(180.0# + ch_Teki1_1_BW_U_V3_Val0_0_0_dr(ie0, ie1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1)), CInt(ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix


                        ' Always true inside the 33-to-33 loop, so every active slot gets this
                        ' sprite.
                        If ie0 = 33 Then
                            g.DrawImage(PicSt2_Sfs2_1_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_BW_U_V3_Val0_0_0_x(ie0, ie1) - 33.0#), CInt(ch_Teki1_1_BW_U_V3_Val0_0_0_y(ie0, ie1) - 14.0#)), New Size(66, 28)), New Rectangle(New Point(0, 0), New Size(66, 28)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()

                    End If

                Next ie1

            Next ie0


        End If

    End Sub


    ''' <summary>
    ''' Mirrors the BW_U_V3 Init for the MJ arrays: parks every slot at (3830, 355), clears its
    ''' state and zeroes each group's counter.
    ''' </summary>
    Sub InitTeki1_1_MJ_BW_U_V3_Val0_0_0()
        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_MAX
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(ie0, ie1) = 3830.0#
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(ie0, ie1) = 355.0#
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) = 0.0#
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub

    ''' <summary>
    ''' Same as the BW_U_V3 Put but with the spawn angle's sign flipped, so spawns for a given
    ''' Rtk1_2 are reflected across the horizontal line through the origin (Px − 80, Py − 103).
    ''' Example: Rtk1_2 = 50 gives +40°, about (Px + 133, Py + 76).
    ''' </summary>
    Sub PutTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)

        If ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                If Kazu0 = 33 Then
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 278.0# * Math.Cos(+0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 - 118 + 278.0# * Math.Sin(+0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(Kazu0, Kazu1) = +0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#
                End If
            End If

            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Single-slot trigger at count 5 + 5·ie1 on the MJ counter.
    ''' </summary>
    Sub Set_Put1_Teki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Three-slot MJ trigger filling ie1, 20 + ie1 and 40 + ie1 together.
    ''' </summary>
    Sub Set_Put3_Teki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Same 200-call volley cycle as the BW_U_V3 Set, kept on its own MJ counter, independent of
    ''' the BW_U_V3 one.
    ''' </summary>
    Sub SetTeki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0 As Integer)
        Dim ie1 As Integer

        If (m_Back_No >= 1) And (m_Back_No <= 7) And (Kazu0 = 33) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(Kazu0) += 1
            For ie1 = 0 To 19
                Set_Put3_Teki1_1_MJ_BW_U_V3_Val0_0_0(Kazu0, ie1)
            Next ie1
            If ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(Kazu0) = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' MJ copy of the hold-then-wrap pattern: dr is fixed at Suuji1 degrees for drt 1–300, and drt
    ''' wraps to 0 at 301 or more.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n24_25(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)

        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0#
        End If

        If ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
