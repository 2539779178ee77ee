' Runs three families of enemy projectiles, each kept in two-dimensional arrays indexed by owner
' and slot. Init parks every slot. Set is called once per frame for an owner: it advances a
' counter and, at fixed counts, has Put activate three slots at once. Move steers active slots
' through a timed turning pattern, steps them along their heading, retires any that leave the play
' area and flags a player hit. Draw renders owner 33's slots as a rotated sprite on a shared
' bitmap. Spawning, steering and drawing need m_Back_No between 1 and 7, but Move's position
' update, retirement and hit test run for any active slot.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-frame update for every owner and slot in this array. Only owner 33 gets a steering
    ''' pattern. Its drt timer is advanced first, and the slot's group (ie1 0–19, 20–39 or 40–59)
    ''' picks a start angle of 180, 186 or 192 degrees, each reduced by 0.8 times the owner's
    ''' Rtk1_2.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val2_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V3_Val2_0_0_MAX
                If ch_Teki1_1_V3_Val2_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 33 Then
                            ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_V3_Val2_0_0_n56(ie0, ie1, 180 - 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_V3_Val2_0_0_n56(ie0, ie1, 186 - 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_V3_Val2_0_0_n56(ie0, ie1, 192 - 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                        End If
                    End If

                    ' The heading dr is in radians, and dx and dy are applied separately along the
                    ' cosine and sine. With dx = dy = 15 and dr = PI, the slot moves 15 pixels
                    ' toward smaller x each frame.
                    ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) += ch_Teki1_1_V3_Val2_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) += ch_Teki1_1_V3_Val2_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1))
                    ' The retirement box has 60 pixels of margin on the left but 600 above. A
                    ' retired slot is parked at (3830, 355) with zero speed and marked inactive,
                    ' so a later Put can reuse it.
                    If ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V3_Val2_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val2_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val2_0_0_active(ie0, ie1) = 0
                    End If
                    ' Player hit test: a point with x from Px+30 to Px+70 and y from Py+20 to
                    ' Py+40 sets ch_Jiki1_1_BonBon to 1. For a player at (100, 200), the box spans
                    ' x 130–170 and y 220–240. The test still runs on the frame a slot was just
                    ' parked.
                    If ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) > 0 Then
                        ' The test runs when the player is active or no hit is flagged yet. It is
                        ' skipped once BonBon is 1 and Active is not 1.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Renders only owner 33's active slots. Each slot gets its own Matrix and Graphics, and both
    ''' are disposed before the next slot, so one projectile's rotation never carries over to the
    ''' next.
    ''' </summary>
    Public Sub DrawTeki1_1_V3_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 As Integer = 33 To 33
                For ie1 As Integer = 0 To ch_Teki1_1_V3_Val2_0_0_MAX
                    If ch_Teki1_1_V3_Val2_0_0_active(ie0, ie1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        ' Rotates about the sprite's center by 180 degrees plus the heading in
                        ' degrees, rounded by CInt. For dr = PI that is 360, so the sprite is
                        ' drawn unrotated.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) * 180 / PI), New Point(ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1), ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If ie0 >= 33 And ie0 <= 33 Then
                            ' Copies the top-left 58 by 24 pixel region of the source image into a
                            ' same-sized rectangle shifted by half its width and height. The
                            ' rectangle is therefore centered on (x, y), which is also the
                            ' rotation point.
                            g.DrawImage(PicSt2_Sfs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) - 29, ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) - 12), New Size(58, 24)), New Rectangle(New Point(0, 0), New Size(58, 24)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next ie1
            Next ie0
        End If
    End Sub
    ''' <summary>
    ''' Parks every slot of every owner at (3830, 355) and zeroes its speed, heading, timers and hit
    ''' state. It also clears each owner's spawn counter, which must start at 0 for the five-step
    ''' volley timing in SetTeki1_1_V3_Val3_0_0 to line up.
    ''' </summary>
    Public Sub InitTeki1_1_V3_Val3_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V3_Val3_0_0_MAX
                ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V3_Val3_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val3_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_V3_Val3_0_0_cnt(ie0) = 0
        Next ie0
    End Sub
    ''' <summary>
    ''' Activates a slot only if it is free, so a call on a busy slot is ignored and the projectile
    ''' in flight is not restarted. For owner 33 in stages 1–7, the slot starts on a 27-pixel circle
    ''' around an offset from the owner, at PI plus 0.8 times Rtk1_2 in degrees, with speed 15. For
    ''' other owners, position, speed and heading keep what the slot held before.
    ''' </summary>
    Public Sub PutTeki1_1_V3_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V3_Val3_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ' Worked example: with Rtk1_2 = 0 the angle is PI, so cos is -1 and sin is 0.
                    ' The slot then starts at (Px - 43 - 27, Py - 27), which is (Px - 70, Py -
                    ' 27).
                    ch_Teki1_1_V3_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 37 + 27 * Cos(PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_V3_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 - 42 + 27 * Sin(PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_V3_Val3_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val3_0_0_dy(Kazu0, Kazu1) = 15
                    ' This heading is only the spawn value. On the first Move frame, drt becomes 1
                    ' and the pattern overwrites dr with the group's start angle before the slot
                    ' moves.
                    ch_Teki1_1_V3_Val3_0_0_dr(Kazu0, Kazu1) = PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180
                End If
            End If

            ' Timers and hit state are cleared and stf is set to 1 on every activation, whatever
            ' the owner.
            ch_Teki1_1_V3_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Spawns slot ie1 alone when the owner's counter equals 5 + 5 * ie1. Slot 0 fires at count 5,
    ''' slot 1 at 10, and so on.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V3_Val3_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val3_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val3_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Same timing as the single variant, but it fires one slot from each 20-slot group. For ie1 =
    ''' 2 at count 15, it activates slots 2, 22 and 42, which Move then steers at three different
    ''' start angles.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V3_Val3_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val3_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val3_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val3_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val3_0_0(Kazu0, 40 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' The counter is incremented before the loop, so counts 5, 10, … 100 each match exactly one
    ''' ie0 from 0 to 19. That gives 20 three-shot volleys 5 frames apart. Counts 101–199 fire
    ''' nothing, and 200 wraps to 0, so one full cycle takes 200 calls.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val3_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 33 Then
                ch_Teki1_1_V3_Val3_0_0_cnt(Kazu0) += 1
                For ie0 As Integer = 0 To 19
                    Set_Put3_Teki1_1_V3_Val3_0_0(Kazu0, ie0)
                Next ie0
                If ch_Teki1_1_V3_Val3_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V3_Val3_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Holds the heading at Suuji1 degrees while drt is 1 through 300, then resets drt to 0 past
    ''' 300. If the caller increments drt before each call, the next frame sees 1 again and the hold
    ''' repeats.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val3_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Two-phase turn driven by the drt frame timer. Frames 1–5 pin the heading to Suuji1 degrees,
    ''' frames 6–300 add Suuji2 degrees per frame, and frame 301 resets drt to 0. With Suuji1 = 180
    ''' and Suuji2 = 1, the heading is 180 degrees through frame 5 and 475 degrees (295 degrees of
    ''' turn) by frame 300.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val3_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Three-phase variant: frames 1–3 pin the heading to Suuji1, frames 4 up to
    ''' ch_Teki1_1_Bkf1_1_Hn1_1_MAX add Suuji2 per frame, and frames 24–400 add Suuji3. The two
    ''' turning ranges are checked independently, so where they overlap both increments apply in the
    ''' same frame. drt resets to 0 from 401 on.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val3_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) += Suuji3 * PI / 180
        End If
        If ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Same per-frame cycle as the move routine above, but the group start angles grow with Rtk1_2
    ''' (180, 186 and 192 plus 0.8 times Rtk1_2). This matches the spawn angle used by
    ''' PutTeki1_1_V3_Val3_0_0.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val3_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V3_Val3_0_0_MAX
                If ch_Teki1_1_V3_Val3_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 33 Then
                            ' drt goes from 0 to 1 on the first frame after Put, so the pattern
                            ' replaces the spawn heading before any movement.
                            ch_Teki1_1_V3_Val3_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' The Double sum is narrowed to the Integer Suuji1 with VB
                                ' rounding. Rtk1_2 = 10 gives 188, and Rtk1_2 = 3 gives 182.4,
                                ' passed as 182. With the +1 degree turn per frame, the three
                                ' groups fan out 6 degrees apart and curve together.
                                MovePtnTeki1_1_V3_Val3_0_0_n56(ie0, ie1, 180 + 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_V3_Val3_0_0_n56(ie0, ie1, 186 + 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_V3_Val3_0_0_n56(ie0, ie1, 192 + 0.8 * ch_Teki1_1_Rtk1_2(ie0), 1)
                            End If
                        End If
                    End If

                    ' The step uses the heading the pattern just set, so the turn and the move
                    ' happen in the same frame.
                    ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) += ch_Teki1_1_V3_Val3_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) += ch_Teki1_1_V3_Val3_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1))
                    ' Same retirement box and parking values as Init, which frees the slot for a
                    ' later volley.
                    If ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V3_Val3_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val3_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val3_0_0_active(ie0, ie1) = 0
                    End If
                    ' Same player hit box as the other move routines. It only sets the flag; the
                    ' projectile stays active.
                    If ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Same rendering as the other draw routine, with the same source image and 58 by 24 sprite,
    ''' but it reads this family's arrays.
    ''' </summary>
    Public Sub DrawTeki1_1_V3_Val3_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 As Integer = 33 To 33
                For ie1 As Integer = 0 To ch_Teki1_1_V3_Val3_0_0_MAX

                    If ch_Teki1_1_V3_Val3_0_0_active(ie0, ie1) = 1 Then
                        Dim matrix As New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_V3_Val3_0_0_dr(ie0, ie1) * 180 / PI), New Point(ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1), ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        If ie0 >= 33 And ie0 <= 33 Then
                            g.DrawImage(PicSt2_Sfs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val3_0_0_x(ie0, ie1) - 29, ch_Teki1_1_V3_Val3_0_0_y(ie0, ie1) - 12), New Size(58, 24)), New Rectangle(New Point(0, 0), New Size(58, 24)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        matrix.Dispose()
                    End If

                Next ie1
            Next ie0
        End If
    End Sub
    ''' <summary>
    ''' Parks every slot of this family like the other Init and zeroes each owner's spawn counter.
    ''' </summary>
    Public Sub InitTeki1_1_MJ_V3_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_MJ_V3_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 0
            Next ie1
            ch_Teki1_1_MJ_V3_Val0_0_0_cnt(ie0) = 0
        Next ie0
    End Sub
    ''' <summary>
    ''' Spawns only for owners 29–32 and 36–37. Unlike the other Put, it never sets dr and leaves
    ''' the heading to the first Move frame.
    ''' </summary>
    Public Sub PutTeki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 29 And Kazu0 <= 32 Then
                    ' Owners 29–32 start on a 274-pixel circle around (Px - 2, Py + 4), at PI plus
                    ' half of Rtk1_2 in degrees. With Rtk1_2 = 0, the slot starts at (Px - 276, Py
                    ' + 4).
                    ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 274 + 274 * Cos(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 + 30 + 274 * Sin(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
                If Kazu0 = 36 Or Kazu0 = 37 Then
                    ' Owners 36 and 37 use a linear offset instead. x is Px + 11 minus 3 times
                    ' Rt1_2, and y is Py + 47 minus 1.6 times Rt1_3, plus 1.6 times Rt1_4 and
                    ' Rt1_5. With all four at 0, that is (Px + 11, Py + 47).
                    ch_Teki1_1_MJ_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 54 + 30 - 3 * ch_Teki1_1_Rt1_2(Kazu0) + 45
                    ch_Teki1_1_MJ_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 - 1.6 * ch_Teki1_1_Rt1_3(Kazu0) + 1.6 * ch_Teki1_1_Rt1_4(Kazu0) + 1.6 * ch_Teki1_1_Rt1_5(Kazu0) + 29
                    ch_Teki1_1_MJ_V3_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V3_Val0_0_0_dy(Kazu0, Kazu1) = 15
                End If
            End If

            ch_Teki1_1_MJ_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Single-slot spawn at count 5 + 5 * ie1, with the same timing as the other family.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Fires slots ie1, 20 + ie1 and 40 + ie1 together, one per steering group.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Same 200-call cycle of 20 volleys as the other Set routine. VB evaluates And before Or, so
    ''' the owner test reads as 29 through 32, or 36, or 37.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 >= 29 And Kazu0 <= 32 Or Kazu0 = 36 Or Kazu0 = 37 Then
                ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie0 As Integer = 0 To 19
                    Set_Put3_Teki1_1_MJ_V3_Val0_0_0(Kazu0, ie0)
                Next ie0
                If ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_V3_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fixed-heading pattern for this family, with the same 300-frame window and reset as its
    ''' counterpart.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Same five-frame hold then per-frame turn as the other n56. Move passes -1 here, so headings
    ''' turn toward smaller angles.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If
        If ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) = 0
    End Sub
    ''' <summary>
    ''' Steers owners 29–32 and 36–37, both with start angles of 180, 173 and 166 degrees and a -1
    ''' degree turn per frame. Owners 29–32 also add half of Rtk1_2, so with Rtk1_2 = 20 their
    ''' groups start at 190, 183 and 176 degrees.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_V3_Val0_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_MJ_V3_Val0_0_0_MAX
                If ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 >= 29 And ie0 <= 32 Then
                            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' The 0.5 factor matches the spawn angle in Put. For example,
                                ' Rtk1_2 = 7 gives 183.5, rounded to 184 by the Integer parameter.
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 180 + 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 173 + 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 166 + 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                        End If
                        ' Owners 36 and 37 ignore Rtk1_2 and start from fixed angles.
                        If ie0 = 36 Or ie0 = 37 Then
                            ch_Teki1_1_MJ_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 180, -1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 173, -1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_MJ_V3_Val0_0_0_n56(ie0, ie1, 166, -1)
                            End If
                        End If
                    End If

                    ' The position update, retirement and hit test below run for every active
                    ' slot, whatever the stage or owner.
                    ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_V3_Val0_0_0_dx(ie0, ie1) * Cos(ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_V3_Val0_0_0_dy(ie0, ie1) * Sin(ch_Teki1_1_MJ_V3_Val0_0_0_dr(ie0, ie1))
                    If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If
                    ' Same player hit box as above: x within Px+30 to Px+70 and y within Py+20 to
                    ' Py+40.
                    If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next ie1
        Next ie0
    End Sub

End Class
