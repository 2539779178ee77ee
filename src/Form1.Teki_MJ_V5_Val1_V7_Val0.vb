' Two families of enemy bullets are handled here. Each keeps its state in parallel two-dimensional
' arrays indexed by enemy number and bullet slot: position, per-axis speed, heading in radians, a
' frame counter and an active flag. For the V7 family, InitTeki parks every slot, and SetTeki is
' then called per enemy to advance a counter and launch volleys through Set_Put3 and PutTeki into
' free slots. Each frame, MoveTeki bumps the frame counter, lets a MovePtn helper set or bend the
' heading by lane, steps the position, parks bullets that leave the field and flags a hit on the
' player. DrawTeki renders each active slot as a sprite rotated to its heading, and SetTeki, the
' steering and the drawing only act while m_Back_No is 1 to 7.
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the MJ bullet's heading fixed at Suuji1 degrees, converted to radians, for frame
    ''' counts 1 to 300. At count 301 or more it sets the counter back to 0, so the caller's next
    ''' increment starts a new 300-frame cycle.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V5_Val1_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Steers an MJ bullet in two phases driven by its frame counter drt, which MoveTeki has
    ''' already incremented this frame. Frames 1 to 5 snap the heading to Suuji1 degrees, so it
    ''' follows any change in the caller's angle. Frames 6 to 300 add Suuji2 degrees per frame, so
    ''' the bullet curves. With Suuji2 = 1, it turns 295 degrees by frame 300.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_MJ_V5_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V5_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180.0
        End If
        ' Sets the counter back to 0 so the next call's increment makes it 1, restarting the
        ' snap-then-curve cycle.
        If ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V5_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Moves every active MJ bullet one frame: steer (only while m_Back_No is 1 to 7), then step,
    ''' then the bounds check, then the player hit test. Slots that are inactive are skipped
    ''' entirely, and their parked values stay as they are.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_V5_Val1_0_0()
        Dim tekiNo As Integer
        Dim tamaNo As Integer
        For tekiNo = 0 To ch_Teki1_1_MAX
            For tamaNo = 0 To ch_Teki1_1_MJ_V5_Val1_0_0_MAX
                If ch_Teki1_1_MJ_V5_Val1_0_0_active(tekiNo, tamaNo) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Enemies 29 to 32 spread their bullets into five lanes of 20 slots each:
                        ' 180, 188, 172, 196 and 164 degrees, a fan 8 degrees apart around
                        ' straight left. Each lane is offset by half of ch_Teki1_1_Rtk1_2.
                        If tekiNo >= 29 And tekiNo <= 32 Then
                            ch_Teki1_1_MJ_V5_Val1_0_0_drt(tekiNo, tamaNo) += 1
                            If tamaNo >= 0 And tamaNo <= 19 Then
                                ' The angle is a Double, but Suuji1 is Integer, so it is rounded
                                ' to whole degrees on the way in. For example, with Rtk1_2 = 25,
                                ' 180 + 12.5 gives 12.5 rounded to even, which is 12, so the angle
                                ' becomes 192. The last argument, 1, makes the bullet curve 1
                                ' degree per frame after frame 5.
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 180 + 0.5 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 20 And tamaNo <= 39 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 188 + 0.5 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 40 And tamaNo <= 59 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 172 + 0.5 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 60 And tamaNo <= 79 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 196 + 0.5 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 80 And tamaNo <= 99 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 164 + 0.5 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                        End If
                        ' The enemy at index ch_Teki1_1_MAX uses a tighter fan, 6 degrees apart
                        ' (180, 186, 174, 192, 168), and scales its offset by 0.8 instead of 0.5.
                        ' Its counter is incremented in its own block, separate from the 29-to-32
                        ' block.
                        If tekiNo = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_V5_Val1_0_0_drt(tekiNo, tamaNo) += 1
                            If tamaNo >= 0 And tamaNo <= 19 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 180 + 0.8 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 20 And tamaNo <= 39 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 186 + 0.8 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 40 And tamaNo <= 59 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 174 + 0.8 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 60 And tamaNo <= 79 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 192 + 0.8 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                            If tamaNo >= 80 And tamaNo <= 99 Then
                                MovePtnTeki1_1_MJ_V5_Val1_0_0_n56(tekiNo, tamaNo, 168 + 0.8 * ch_Teki1_1_Rtk1_2(tekiNo), 1)
                            End If
                        End If
                    End If
                    ' The heading is polar and the speeds act per axis. With dx = dy = 16 and dr =
                    ' π, x drops by 16 and y is unchanged, so the bullet moves left.
                    ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) += ch_Teki1_1_MJ_V5_Val1_0_0_dx(tekiNo, tamaNo) * Math.Cos(ch_Teki1_1_MJ_V5_Val1_0_0_dr(tekiNo, tamaNo))
                    ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) += ch_Teki1_1_MJ_V5_Val1_0_0_dy(tekiNo, tamaNo) * Math.Sin(ch_Teki1_1_MJ_V5_Val1_0_0_dr(tekiNo, tamaNo))
                    ' A bullet that leaves the field is parked at (3830, 355) with zero speed and
                    ' cleared, matching the state InitTeki writes. The field is x from -60 to 1340
                    ' and y from -600 to 1320, and the edges themselves count as outside. Clearing
                    ' active frees the slot so a later launch can reuse it.
                    If ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) <= -60 Or ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) >= 1340 Or ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) <= -600 Or ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) >= 1320 Then
                        ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) = 3830
                        ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) = 355
                        ch_Teki1_1_MJ_V5_Val1_0_0_dx(tekiNo, tamaNo) = 0
                        ch_Teki1_1_MJ_V5_Val1_0_0_dy(tekiNo, tamaNo) = 0
                        ch_Teki1_1_MJ_V5_Val1_0_0_active(tekiNo, tamaNo) = 0
                    End If
                    ' The hit test runs while the player is active or not already hit. A hit only
                    ' sets ch_Jiki1_1_BonBon to 1; the bullet keeps flying.
                    If ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 pixels wide and 20 high, offset from the player's
                            ' origin. With Px = 100 and Py = 200, a bullet counts as a hit when x
                            ' is from 130 to 170 and y is from 220 to 240, both inclusive.
                            If ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next tamaNo
        Next tekiNo
    End Sub
    ''' <summary>
    ''' Draws the active MJ bullets onto CanvasWork. The enemies 29 to 32 and the enemy at
    ''' ch_Teki1_1_MAX each use their own sprite, matching the two steering groups in MoveTeki.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_V5_Val1_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For tekiNo As Integer = 29 To 32
                For tamaNo As Integer = 0 To ch_Teki1_1_MJ_V5_Val1_0_0_MAX
                    If ch_Teki1_1_MJ_V5_Val1_0_0_active(tekiNo, tamaNo) = 1 Then
                        Dim rotMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is 180 degrees plus the heading, rounded to a whole degree,
                        ' and pivots on the bullet's own position. At heading π, this is 360
                        ' degrees, which leaves the sprite unrotated, so the sprite art faces a
                        ' leftward-moving bullet.
                        rotMatrix.RotateAt(CType(180 + ch_Teki1_1_MJ_V5_Val1_0_0_dr(tekiNo, tamaNo) * 180 / Math.PI, Integer), New System.Drawing.Point(ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo), ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo)))
                        ' A new Graphics and Matrix are made for each bullet and disposed right
                        ' after drawing. This is because each bullet needs its own transform.
                        Dim canvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        canvasGraphics.Transform = rotMatrix
                        canvasGraphics.DrawImage(Me.PicSt2_Sfs4_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) - 28, ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) - 11), New Size(ch_Teki1_1_MAX, 22)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 22)), GraphicsUnit.Pixel)
                        canvasGraphics.Dispose()
                        rotMatrix.Dispose()
                    End If
                Next tamaNo
            Next tekiNo

            ' This is a single-pass loop over the enemy at ch_Teki1_1_MAX. Its sprite is drawn at
            ' 74 by 50 and centred on the bullet, offset by half its size (-37, -25).
            For tekiNo As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For tamaNo As Integer = 0 To ch_Teki1_1_MJ_V5_Val1_0_0_MAX
                    If ch_Teki1_1_MJ_V5_Val1_0_0_active(tekiNo, tamaNo) = 1 Then
                        Dim rotMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        rotMatrix.RotateAt(CType(180 + ch_Teki1_1_MJ_V5_Val1_0_0_dr(tekiNo, tamaNo) * 180 / Math.PI, Integer), New System.Drawing.Point(ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo), ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo)))
                        Dim canvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        canvasGraphics.Transform = rotMatrix
                        canvasGraphics.DrawImage(Me.PicSt2_Fbs2_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_MJ_V5_Val1_0_0_x(tekiNo, tamaNo) - 37, ch_Teki1_1_MJ_V5_Val1_0_0_y(tekiNo, tamaNo) - 25), New Size(74, 50)), New Rectangle(New Point(0, 0), New Size(74, 50)), GraphicsUnit.Pixel)
                        canvasGraphics.Dispose()
                        rotMatrix.Dispose()
                    End If
                Next tamaNo
            Next tekiNo
        End If
    End Sub
    ''' <summary>
    ''' Parks every V7 slot of every enemy at (3830, 355) with zero speed and heading, and clears
    ''' the counters and flags. Run it before the first SetTeki so no slot starts active. It also
    ''' zeroes each enemy's volley counter.
    ''' </summary>
    Public Sub InitTeki1_1_V7_Val0_0_0()
        Dim tekiNo As Integer
        Dim tamaNo As Integer
        For tekiNo = 0 To ch_Teki1_1_MAX
            For tamaNo = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) = 3830
                ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) = 355
                ch_Teki1_1_V7_Val0_0_0_dx(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_dy(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_drt(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_acnt(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_stf(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(tekiNo, tamaNo) = 0
                ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 0
            Next tamaNo
            ch_Teki1_1_V7_Val0_0_0_cnt(tekiNo) = 0
        Next tekiNo
    End Sub
    ''' <summary>
    ''' Launches one V7 bullet into slot Kazu1 of enemy Kazu0, but only if that slot is free. A
    ''' bullet still in flight blocks its slot, so that shot is silently skipped. The start point
    ''' and heading depend on which enemy fires. The speed is 16 on both axes.
    ''' </summary>
    Public Sub PutTeki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Enemy 18 fires from a point fixed relative to its origin. The terms add up to Px
                ' - 436 - 3 × Rt1_2 for x, and Py + 63 for y.
                If Kazu0 = 18 Then
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49 - 70 - 48 - 224 + 30 - 3 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 34 + 32 + 49 + 20
                    ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ' Atan2 gives the direction from the point (player Px + 30, Py + 60) to the
                    ' bullet. Adding π reverses it, so the bullet is aimed at that point on the
                    ' player.
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + Math.Atan2(ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) - (ch_Jiki1_1_Py + 60), ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) - (ch_Jiki1_1_Px + 30))
                End If
                ' Enemies 21 to ch_Teki1_1_Bkf1_1_Hn1_1_MAX fire from a circle of radius 274
                ' around (Px - 2, Py + 4), at angle π minus half of Rtk1_2 in degrees. The heading
                ' equals that angle, so bullets fly outward along the radius. With Rtk1_2 = 0, the
                ' start is (Px - 276, Py + 4), moving left.
                If Kazu0 >= 21 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 274 + 274 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 + 30 + 274 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
                End If
                ' The enemy at ch_Teki1_1_MAX fires from a circle of radius 476 around (Px + 54,
                ' Py + 218 - 3 × Rt1_2 - 3 × Rt1_3). The angle is π minus 0.3 × Rtk1_2 degrees,
                ' which is also the outward heading.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 + 227 - 18 - 59 - 405 + 476 + 476 * Math.Cos(Math.PI - 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 60 + 476 * Math.Sin(Math.PI - 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_V7_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
                End If
            End If
            ' These resets run for every enemy number, even if no branch above set a position. The
            ' frame counter at 0 means the first MoveTeki call makes it 1, which starts the
            ' steering cycle.
            ch_Teki1_1_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires a single slot, ie1, when the enemy's counter reaches 5 + 5 × ie1. For ie1 = 3, that
    ''' means counter 20.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Fires one volley of seven bullets, one per lane, at slot ie1 within each 20-slot lane (ie1,
    ''' 20 + ie1, … 120 + ie1). It fires when the counter reaches 5 + 5 × ie1. The lane numbers
    ''' match the seven heading bands in MoveTeki; ie1 must stay within 0 to 19 so slots do not
    ''' spill into the next lane.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V7_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_V7_Val0_0_0(Kazu0, 120 + ie1)
        End If
    End Sub
    ''' <summary>
    ''' Advances one enemy's volley clock once per call and fires whatever volley is due. Only enemy
    ''' 18, enemies 21 to ch_Teki1_1_Bkf1_1_Hn1_1_MAX and enemy ch_Teki1_1_MAX take part.
    ''' </summary>
    Public Sub SetTeki1_1_V7_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 18 Or (Kazu0 >= 21 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Or Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) += 1
                ' The loop checks all 20 slot indices each call, but at most one matches the
                ' counter. Volleys go out at counts 5, 10, … 100, so there are 20 volleys of 7
                ' bullets each.
                For ie1 As Integer = 0 To 19
                    Set_Put3_Teki1_1_V7_Val0_0_0(Kazu0, ie1)
                Next ie1
                ' Resetting at 200 gives a 200-call cycle: 100 calls of firing, then 100 quiet. A
                ' slot whose bullet is still flying when its turn comes again is skipped by
                ' PutTeki.
                If ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V7_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Pins a V7 bullet's heading to Suuji1 degrees on each frame from 1 to 300. The argument is an
    ''' Integer, so fractional angles arrive rounded. At frame 301, it sets the counter back to 0,
    ''' so the heading is pinned again from the next frame.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V7_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180.0
        End If
        If ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V7_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Same per-frame pipeline as the MJ mover, for the seven-lane V7 bullets: steer, step, bounds
    ''' check, then hit test. Here the heading is re-pinned every frame rather than curved, so
    ''' bullets fly straight unless the enemy's Rtk1_2 value changes.
    ''' </summary>
    Public Sub MoveTeki1_1_V7_Val0_0_0()
        Dim tekiNo As Integer
        Dim tamaNo As Integer
        For tekiNo = 0 To ch_Teki1_1_MAX
            For tamaNo = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                If ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Enemy 18 uses seven fixed lanes, 8 degrees apart around straight left:
                        ' 180, 188, 172, 196, 164, 204 and 156. Slot number divided by 20 picks
                        ' the lane.
                        If tekiNo = 18 Then
                            ch_Teki1_1_V7_Val0_0_0_drt(tekiNo, tamaNo) += 1
                            If tamaNo >= 0 And tamaNo <= 19 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 180)
                            End If
                            If tamaNo >= 20 And tamaNo <= 39 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 188)
                            End If
                            If tamaNo >= 40 And tamaNo <= 59 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 172)
                            End If
                            If tamaNo >= 60 And tamaNo <= 79 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 196)
                            End If
                            If tamaNo >= 80 And tamaNo <= 99 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 164)
                            End If
                            If tamaNo >= 100 And tamaNo <= 119 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 204)
                            End If
                            If tamaNo >= 120 And tamaNo <= 139 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 156)
                            End If
                        End If
                        ' This group uses the same seven lanes, shifted by minus half of Rtk1_2.
                        ' Lane 0 matches the heading PutTeki gave at launch.
                        If tekiNo >= 21 And tekiNo <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                            ch_Teki1_1_V7_Val0_0_0_drt(tekiNo, tamaNo) += 1
                            If tamaNo >= 0 And tamaNo <= 19 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 180 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 20 And tamaNo <= 39 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 188 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 40 And tamaNo <= 59 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 172 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 60 And tamaNo <= 79 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 196 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 80 And tamaNo <= 99 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 164 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 100 And tamaNo <= 119 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 204 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 120 And tamaNo <= 139 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 156 - 0.5 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                        End If
                        ' The enemy at ch_Teki1_1_MAX uses a narrower fan, 5 degrees apart,
                        ' shifted by minus 0.3 × Rtk1_2. This matches its launch heading in
                        ' PutTeki.
                        If tekiNo = ch_Teki1_1_MAX Then
                            ch_Teki1_1_V7_Val0_0_0_drt(tekiNo, tamaNo) += 1
                            If tamaNo >= 0 And tamaNo <= 19 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 180 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 20 And tamaNo <= 39 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 185 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 40 And tamaNo <= 59 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 175 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 60 And tamaNo <= 79 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 190 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 80 And tamaNo <= 99 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 170 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 100 And tamaNo <= 119 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 195 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                            If tamaNo >= 120 And tamaNo <= 139 Then
                                MovePtnTeki1_1_V7_Val0_0_0_n28_32(tekiNo, tamaNo, 165 - 0.3 * ch_Teki1_1_Rtk1_2(tekiNo))
                            End If
                        End If
                    End If
                    ' The step is the same as in the MJ mover: 16 pixels per frame along the
                    ' heading, since PutTeki sets both speeds to 16.
                    ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) += ch_Teki1_1_V7_Val0_0_0_dx(tekiNo, tamaNo) * Math.Cos(ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo))
                    ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) += ch_Teki1_1_V7_Val0_0_0_dy(tekiNo, tamaNo) * Math.Sin(ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo))
                    ' Bullets outside the field are parked and freed here exactly as in the MJ
                    ' mover. This lets SetTeki's next cycle reuse the slot.
                    If ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) <= -60 Or ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) >= 1340 Or ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) <= -600 Or ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) >= 1320 Then
                        ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) = 3830
                        ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) = 355
                        ch_Teki1_1_V7_Val0_0_0_dx(tekiNo, tamaNo) = 0
                        ch_Teki1_1_V7_Val0_0_0_dy(tekiNo, tamaNo) = 0
                        ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 0
                    End If
                    ' Uses the same 40-by-20 hit box and the same player conditions as the MJ
                    ' mover. A hit sets ch_Jiki1_1_BonBon without removing the bullet.
                    If ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next tamaNo
        Next tekiNo
    End Sub
    ''' <summary>
    ''' Draws the active V7 bullets in three groups, one per firing group in SetTeki. Each group
    ''' uses its own sprite, rotated by 180 degrees plus the heading about the bullet's position.
    ''' </summary>
    Public Sub DrawTeki1_1_V7_Val0_0_0(ByVal CanvasWork As System.Drawing.Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For tekiNo As Integer = 18 To 18
                For tamaNo As Integer = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 1 Then
                        Dim rotMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        rotMatrix.RotateAt(CType(180 + ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo) * 180 / Math.PI, Integer), New System.Drawing.Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo), ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo)))
                        Dim canvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        canvasGraphics.Transform = rotMatrix
                        ' The 58-by-24 sprite is centred on the bullet by offsetting half its
                        ' size, so the rotation pivot lands on the sprite's middle.
                        canvasGraphics.DrawImage(Me.PicSt2_Sfs0_7_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) - 29, ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) - 12), New Size(58, 24)), New Rectangle(New Point(0, 0), New Size(58, 24)), GraphicsUnit.Pixel)
                        canvasGraphics.Dispose()
                        rotMatrix.Dispose()
                    End If
                Next tamaNo
            Next tekiNo

            For tekiNo As Integer = 21 To ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                For tamaNo As Integer = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 1 Then
                        Dim rotMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        rotMatrix.RotateAt(CType(180 + ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo) * 180 / Math.PI, Integer), New System.Drawing.Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo), ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo)))
                        Dim canvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        canvasGraphics.Transform = rotMatrix
                        ' The 54-by-26 sprite is offset by (-27, -13) so it is centred on the
                        ' pivot.
                        canvasGraphics.DrawImage(Me.PicSt2_Robo0_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) - 27, ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) - 13), New Size(54, 26)), New Rectangle(New Point(0, 0), New Size(54, 26)), GraphicsUnit.Pixel)
                        canvasGraphics.Dispose()
                        rotMatrix.Dispose()
                    End If
                Next tamaNo
            Next tekiNo

            For tekiNo As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For tamaNo As Integer = 0 To ch_Teki1_1_V7_Val0_0_0_MAX
                    If ch_Teki1_1_V7_Val0_0_0_active(tekiNo, tamaNo) = 1 Then
                        Dim rotMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        rotMatrix.RotateAt(CType(180 + ch_Teki1_1_V7_Val0_0_0_dr(tekiNo, tamaNo) * 180 / Math.PI, Integer), New System.Drawing.Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo), ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo)))
                        Dim canvasGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(CanvasWork)
                        canvasGraphics.Transform = rotMatrix
                        ' The 78-by-46 sprite is offset by (-39, -23) so it is centred on the
                        ' pivot.
                        canvasGraphics.DrawImage(Me.PicSt2_Fbs2_12_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V7_Val0_0_0_x(tekiNo, tamaNo) - 39, ch_Teki1_1_V7_Val0_0_0_y(tekiNo, tamaNo) - 23), New Size(78, 46)), New Rectangle(New Point(0, 0), New Size(78, 46)), GraphicsUnit.Pixel)
                        canvasGraphics.Dispose()
                        rotMatrix.Dispose()
                    End If
                Next tamaNo
            Next tekiNo
        End If
    End Sub
End Class
