' Three families of moving projectiles, each kept in parallel 2-D arrays indexed by a row (ie0)
' and a slot (ie1), are spawned, steered, moved, hit-tested and drawn for row 33 while m_Back_No
' is 1 through 7. A Set routine, called once per tick for a row, counts up a per-row counter and
' calls Put to fill idle slots in groups of three. The Move routine then advances a per-slot tick
' counter (drt), lets a MovePtn routine turn the heading dr according to that tick, moves x and y
' from dx, dy and dr, parks slots that leave the field and flags a hit on the player's box. The
' Draw routine paints each active slot onto a shared bitmap, rotated to its heading. The Init
' routines reset every slot to idle, and they must run before spawning because Put only fills
' slots whose active flag is 0.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '[2017-04-12]

    '[2017-10-01]

    '[2018-02-15]

    '[2018-08-16]

    Public Sub MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        ' A three-phase turn keyed on drt. Ticks 1–3 set the heading outright to Suuji1 degrees,
        ' converted to radians. Later ticks add Suuji2 and Suuji3 degrees per tick within their
        ' own ranges, and where those two ranges overlap both increments apply in the same tick.
        If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        ' The upper end of this range is ch_Teki1_1_Bkf1_1_Hn1_1_MAX, so the length of the Suuji2
        ' phase follows that value. Example with Suuji1 = 40 and Suuji2 = 7: tick 3 gives 40°,
        ' then ticks 4, 5 and 6 give 47°, 54° and 61°.
        If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then '[2017-09-29]
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) += ((Suuji2) * System.Math.PI) / 180
        End If

        ' Every caller in this file passes Suuji3 = 0, so for those calls this phase leaves dr
        ' unchanged.
        If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 400 Then '[2017-09-29]
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) += ((Suuji3) * System.Math.PI) / 180
        End If

        ' Setting drt back to 0 means the caller's next increment makes it 1, so the heading is
        ' reset to Suuji1 and the whole turn repeats every 401 ticks.
        If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 401 Then '[2020-10-23]
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Advances every active slot of every row once per call. Only row 33 gets its tick counter and
    ''' turning; other rows keep moving along whatever heading they already hold.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_BW_D_V3_Val0_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_MAX
                If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    '[2020-08-20]
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 33 Then
                            ' drt is advanced before MovePtn reads it, so the first move after a
                            ' spawn (drt 0) sees tick 1 and fixes the starting heading.
                            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) += 1
                            ' The 60 slots form three groups of 20 that start at different angles,
                            ' matching the triples Put spawns (slots n, 20+n and 40+n). Example:
                            ' if ch_Teki1_1_Rtk1_2(33) is 10, slots 0–19 start at CInt(40 + 8) =
                            ' 48°, slots 20–39 at 40° and slots 40–59 at 56°.
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(40 + 0.8 * ch_Teki1_1_Rtk1_2(ie0)), 7, 0)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(32 + 0.8 * ch_Teki1_1_Rtk1_2(ie0)), 7, 0)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n56_p2(ie0, ie1, CInt(48 + 0.8 * ch_Teki1_1_Rtk1_2(ie0)), 7, 0)
                            End If
                        End If
                    End If

                    ' dr is in radians, and dx and dy scale the cosine and the sine separately, so
                    ' unequal values stretch the path along one axis.
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dx(ie0, ie1) * System.Math.Cos(ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dy(ie0, ie1) * System.Math.Sin(ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1))

                    ' Once a slot is outside x in (-60, 1340) or y in (-600, 1320), it is parked
                    ' at (3830, 355) with zero speed and marked idle, so a later Put can reuse it.
                    If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    '自機と当たり判定して爆発(Bon_Bon)
                    If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        ' The surrounding x > 0 test skips parked-off-left positions. The hit test
                        ' runs when the player is active or not already exploding, and it checks a
                        ' box from Px+30 to Px+70 in x and from Py+20 to Py+40 in y.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ' Only the player's flag is set; the projectile stays active
                                    ' and keeps moving, so it can set the flag again on later
                                    ' ticks.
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
    ''' Draws only row 33 and only while m_Back_No is 1 through 7, so other rows are moved by the
    ''' loop above but never painted here.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_BW_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim ie0, ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ie0 = 33
            For ie1 = 0 To ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_MAX
                If ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(ie0, ie1) = 1 Then
                    ' A new matrix and Graphics are created for each slot and disposed after one
                    ' draw, so no transform carries over to the next slot.
                    Dim taf As New System.Drawing.Drawing2D.Matrix
                    ' Rotates about the slot's own position by the heading in degrees plus 180,
                    ' rounded by CInt. For example, dr = 40° gives a rotation of 220°.
                    taf.RotateAt(CInt(180 + (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) * 180 / System.Math.PI)), New Point(ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1)))
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = taf
                    If ie0 = 33 Then
                        ' The -33 and -14 offsets centre the 66 by 28 source image on (x, y), so
                        ' the rotation pivot is the centre of the sprite.
                        g.DrawImage(PicSt2_Sfs2_1_Val02.Image, New Rectangle(New Point(ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(ie0, ie1) - 33, ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(ie0, ie1) - 14), New Size(66, 28)), New Rectangle(New Point(0, 0), New Size(66, 28)), GraphicsUnit.Pixel)
                    End If
                    g.Dispose()
                    taf.Dispose()
                End If
            Next
        End If
    End Sub

    '[2017-09-21]

    Public Sub InitTeki1_1_BW_D_V3_Val1_0_0()
        ' Resets every slot of every row to the parked, idle state and clears the per-row spawn
        ' counter, so the next Set cycle starts from count 0.
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_BW_D_V3_Val1_0_0_MAX
                ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_BW_D_V3_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val1_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(ie0) = 0
        Next
    End Sub

    Public Sub PutTeki1_1_BW_D_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A slot that is still active is left untouched, so a spawn that lands on a busy slot is
        ' dropped rather than restarting that slot.
        If ch_Teki1_1_BW_D_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ' These offsets reduce to Px + 33 and Py + 144, relative to row 33's position.
                    ch_Teki1_1_BW_D_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 + 113 + 125
                    ch_Teki1_1_BW_D_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 + 119
                    ' For other rows, or when m_Back_No is outside 1–7, position and speed keep
                    ' their previous values, yet the slot is still marked active below.
                    ch_Teki1_1_BW_D_V3_Val1_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_D_V3_Val1_0_0_dy(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_D_V3_Val1_0_0_dr(Kazu0, Kazu1) = 0
                End If
            End If

            ' drt starts at 0, so the first Move tick makes it 1 and MovePtn sets the starting
            ' heading.
            ch_Teki1_1_BW_D_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    Public Sub Set_Put1_Teki1_1_BW_D_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        ' Fires when the row counter reaches 5 + 5 * ie1, one slot per step of 5. For example, ie1
        ' = 3 fires at count 20.
        If ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_D_V3_Val1_0_0(Kazu0, ie1)
        End If
    End Sub
    Public Sub Set_Put3_Teki1_1_BW_D_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_D_V3_Val1_0_0(Kazu0, ie1)
            ' Slots ie1, 20+ie1 and 40+ie1 are filled together, one in each of the three heading
            ' groups that the move loop uses.
            PutTeki1_1_BW_D_V3_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_BW_D_V3_Val1_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Counter values 5 through 100 each spawn one triple (20 triples, 60 slots in all). Values 101
    ''' through 199 spawn nothing, and at 200 the counter wraps to 0, which gives a 200-tick cycle.
    ''' </summary>
    Public Sub SetTeki1_1_BW_D_V3_Val1_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 33 Then
                ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_BW_D_V3_Val1_0_0(Kazu0, ie1)
                Next
                ' The reset comes after the spawn loop. Count 0 never equals 5 + 5 * ie1, so the
                ' tick that follows the wrap spawns nothing.
                If ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the heading fixed at Suuji1 degrees for ticks 1–300. After that drt wraps to 0, so the
    ''' next tick starts the hold again.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Sets the heading to Suuji1 degrees for ticks 1–5, then turns it by Suuji2 degrees each tick
    ''' through tick 300. Example: Suuji1 = 90 and Suuji2 = 2 give 100° after tick 10.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) += ((Suuji2) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Uses the same three-phase turn as the Val0 routine, applied to this family's arrays.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val1_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then '[2017-09-29]
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) += ((Suuji2) * System.Math.PI) / 180
        End If

        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) <= 400 Then '[2017-09-29]
            ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) += ((Suuji3) * System.Math.PI) / 180
        End If

        If ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) >= 401 Then '[2020-10-23]
            ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Val0 loop, the start angles here are fixed at 40°, 32° and 48° for the three slot
    ''' groups and are not shifted by ch_Teki1_1_Rtk1_2.
    ''' </summary>
    Public Sub MoveTeki1_1_BW_D_V3_Val1_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_BW_D_V3_Val1_0_0_MAX
                If ch_Teki1_1_BW_D_V3_Val1_0_0_active(ie0, ie1) = 1 Then

                    '[2020-08-20]
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 33 Then
                            ' With Suuji2 = 7, a slot in the first group heads at 40° on ticks
                            ' 1–3, 47° on tick 4 and 54° on tick 5, so the spray curls steadily
                            ' while drt stays in that range.
                            ch_Teki1_1_BW_D_V3_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                MovePtnTeki1_1_BW_D_V3_Val1_0_0_n56_p2(ie0, ie1, 40, 7, 0)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_BW_D_V3_Val1_0_0_n56_p2(ie0, ie1, 32, 7, 0)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                MovePtnTeki1_1_BW_D_V3_Val1_0_0_n56_p2(ie0, ie1, 48, 7, 0)
                            End If
                        End If
                    End If

                    ' Put sets dx = dy = 14. At a 40° heading that moves about 10.7 pixels in x
                    ' and 9.0 in y per tick, and the bitmap's y axis grows downward.
                    ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_BW_D_V3_Val1_0_0_dx(ie0, ie1) * System.Math.Cos(ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_BW_D_V3_Val1_0_0_dy(ie0, ie1) * System.Math.Sin(ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1))

                    ' This uses the same parking rule as the Val0 loop, which frees the slot for
                    ' the next spawn cycle.
                    If ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) >= 1320 Then
                        ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_BW_D_V3_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_BW_D_V3_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_BW_D_V3_Val1_0_0_active(ie0, ie1) = 0
                    End If

                    '自機と当たり判定して爆発(Bon_Bon)
                    If ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) > 0 Then
                        ' This uses the same player hit box and the same flag-only effect as the
                        ' Val0 loop.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Uses the same rotated per-slot drawing as the Val0 routine, for row 33 only, with a
    ''' 24-pixel-high source image offset by -28 and -12 from (x, y).
    ''' </summary>
    Public Sub DrawTeki1_1_BW_D_V3_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim ie0, ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ie0 = 33
            For ie1 = 0 To ch_Teki1_1_BW_D_V3_Val1_0_0_MAX
                If ch_Teki1_1_BW_D_V3_Val1_0_0_active(ie0, ie1) = 1 Then
                    Dim taf As New System.Drawing.Drawing2D.Matrix
                    taf.RotateAt(CInt(180 + (ch_Teki1_1_BW_D_V3_Val1_0_0_dr(ie0, ie1) * 180 / System.Math.PI)), New Point(ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1), ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1)))
                    g = Graphics.FromImage(CanvasWork)
                    g.Transform = taf
                    If ie0 = 33 Then
                        g.DrawImage(PicSt2_Sfs2_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_BW_D_V3_Val1_0_0_x(ie0, ie1) - 28, ch_Teki1_1_BW_D_V3_Val1_0_0_y(ie0, ie1) - 12), New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                    End If
                    g.Dispose()
                    taf.Dispose()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Performs the same reset as the Val1 init, applied to the Val2 arrays and counter.
    ''' </summary>
    Public Sub InitTeki1_1_BW_D_V3_Val2_0_0()
        Dim ie0, ie1 As Integer
        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_BW_D_V3_Val2_0_0_MAX
                ch_Teki1_1_BW_D_V3_Val2_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_BW_D_V3_Val2_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_BW_D_V3_Val2_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_BW_D_V3_Val2_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(ie0) = 0
        Next
    End Sub

    Public Sub PutTeki1_1_BW_D_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        ' A busy slot is skipped here as well, so overlapping spawn cycles never move a projectile
        ' that is in flight.
        If ch_Teki1_1_BW_D_V3_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ' These offsets reduce to Px - 36 and Py + 225, relative to row 33's position.
                    ch_Teki1_1_BW_D_V3_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 + 36 + 108 + 25
                    ch_Teki1_1_BW_D_V3_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 4 + 204
                    ch_Teki1_1_BW_D_V3_Val2_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_D_V3_Val2_0_0_dy(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_D_V3_Val2_0_0_dr(Kazu0, Kazu1) = 0
                End If
            End If

            ch_Teki1_1_BW_D_V3_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' This single-slot variant fills one slot per step of 5; SetTeki1_1_BW_D_V3_Val2_0_0 calls the
    ''' triple variant instead.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_BW_D_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_D_V3_Val2_0_0(Kazu0, ie1)
        End If
    End Sub
    Public Sub Set_Put3_Teki1_1_BW_D_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_BW_D_V3_Val2_0_0(Kazu0, ie1)
            PutTeki1_1_BW_D_V3_Val2_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_BW_D_V3_Val2_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Runs the same 200-tick spawn cycle as the Val1 Set routine, feeding the Val2 slots: one
    ''' triple at each of counts 5 through 100, then a pause until the wrap.
    ''' </summary>
    Public Sub SetTeki1_1_BW_D_V3_Val2_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 33 Then
                ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 19
                    Set_Put3_Teki1_1_BW_D_V3_Val2_0_0(Kazu0, ie1)
                Next
                If ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the Val1 n24_25 routine: the heading is fixed at Suuji1 degrees for ticks
    ''' 1–300, then drt wraps.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val2_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Behaves like the Val1 n56 routine: Suuji1 degrees is set for five ticks, then the heading
    ''' turns Suuji2 degrees per tick through tick 300.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val2_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= 5 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) += ((Suuji2) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub
    ''' <summary>
    ''' Uses the same three-phase turn as the other n56_p2 routines. Because the overlap check runs
    ''' in order, at a tick inside both additive ranges dr gains Suuji2 and then Suuji3 degrees.
    ''' </summary>
    Public Sub MovePtnTeki1_1_BW_D_V3_Val2_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) = ((Suuji1) * System.Math.PI) / 180
        End If
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then '[2017-09-29]
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) += ((Suuji2) * System.Math.PI) / 180
        End If

        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) <= 400 Then '[2017-09-29]
            ch_Teki1_1_BW_D_V3_Val2_0_0_dr(ie0, ie1) += ((Suuji3) * System.Math.PI) / 180
        End If

        ' From tick 401 on, drt returns to 0, so the caller's next increment restarts the turn
        ' from Suuji1.
        If ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) >= 401 Then '[2020-10-23]
            ch_Teki1_1_BW_D_V3_Val2_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

End Class
