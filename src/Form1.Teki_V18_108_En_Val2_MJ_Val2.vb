' Runs three radial bullet patterns fired from the enemy row ch_Teki1_1_MAX. Each pattern keeps
' its bullets in parallel two-dimensional arrays, indexed by enemy row and bullet slot. Set is
' called once per frame and counts up; at fixed counts it calls Put to arm rings of 18 slots. Put
' places a ring on an arc around the enemy position and gives each slot a heading 20 degrees from
' its neighbour. Move advances every active slot, parks slots that leave the play area, and raises
' the shared ch_Jiki1_1_BonBon flag when a bullet enters the player's hit box; the Draw methods
' paint active slots as rotated 40 by 18 sprites.
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------------------
    '  敵１種類１(青２色機雷)（バージョンアップ用）
    '-----------------------------------------------------------------------------------------------------------------------
    Public Sub SetTeki1_1_V18_108_En_Val2_0_0(ByVal Kazu0 As Integer)

        ' Spawning happens only while m_Back_No is 1 to 7, and only for the last enemy row. A call
        ' for any other row or stage leaves the counter untouched.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ' The counter goes up once per call, so it counts calls since the last reset. The
                ' checks below fire rings at counts 10, 15, 30, 35, 50 and 55: three pairs of
                ' rings, five calls apart within a pair, with 20 calls between pairs.
                ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) += 1
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 10 Then
                    ' Each ring fills one block of 18 consecutive slots. Put skips any slot that
                    ' is still active, so a bullet from an earlier cycle that is still on screen
                    ' is not restarted.
                    For I = 0 To 17
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 15 Then
                    For I = 18 To 35
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 30 Then
                    For I = 36 To 53
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 35 Then
                    For I = 54 To 71
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 50 Then
                    For I = 72 To 89
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 55 Then
                    For I = 90 To 107
                        PutTeki1_1_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If

                ' Both branches reset the counter to 0 on the call that reaches 200. The next call
                ' makes it 1, so the schedule repeats every 200 calls and the first ring fires
                ' again on the tenth call after the reset.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 0

                    End If

                Else
                    If ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_Val2_0_0_cnt(Kazu0) = 0

                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Walks every enemy row, not just the spawning row, and steps each active slot along its
    ''' heading dr.
    ''' </summary>
    Public Sub MoveTeki1_1_V18_108_En_Val2_0_0()
        For I = 0 To ch_Teki1_1_MAX
            For J = 0 To ch_Teki1_1_V18_108_En_Val2_0_0_MAX
                If ch_Teki1_1_V18_108_En_Val2_0_0_active(I, J) = 1 Then
                    ' dx and dy hold the same speed and are scaled by the cosine and sine of one
                    ' heading. With speed 16, dr = pi gives a step of (-16, 0), and dr = 3pi/2
                    ' gives (0, -16).
                    ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) += ch_Teki1_1_V18_108_En_Val2_0_0_dx(I, J) * Math.Cos(ch_Teki1_1_V18_108_En_Val2_0_0_dr(I, J))
                    ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) += ch_Teki1_1_V18_108_En_Val2_0_0_dy(I, J) * Math.Sin(ch_Teki1_1_V18_108_En_Val2_0_0_dr(I, J))
                    ' A slot past x <= -60, x >= 1340, y <= -60 or y >= 780 is parked at (3830,
                    ' 355) with zero speed, and its active flag is cleared so a later Put can
                    ' reuse it.
                    If ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) <= -60 Or ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) >= 1340 _
                        Or ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) <= -60 Or ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) >= 780 Then
                        ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) = 3830
                        ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) = 355
                        ch_Teki1_1_V18_108_En_Val2_0_0_dx(I, J) = 0
                        ch_Teki1_1_V18_108_En_Val2_0_0_dy(I, J) = 0
                        ch_Teki1_1_V18_108_En_Val2_0_0_active(I, J) = 0
                    End If
                    ' The hit test runs in the same pass even for a slot that was just parked,
                    ' using its parked coordinates. Slots at x <= 0 are skipped.
                    If ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) > 0 Then
                        ' The box test runs when the player is active or when no hit is flagged
                        ' yet.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box runs from Px+20 to Px+50 and from Py+30 to Py+70,
                            ' inclusive. For example, with the player at (100, 200), a bullet at
                            ' (125, 240) sets the flag. The bullet stays active after a hit.
                            If ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Paints only the spawning row, and only while m_Back_No is 1 to 7. Each active slot gets its
    ''' own Graphics and rotation matrix, and both are disposed after its single DrawImage.
    ''' </summary>
    Public Sub DrawTeki1_1_V18_108_En_Val2_0_0(ByVal CanvasWork As Bitmap)
        'ｱｲｷｬｯﾁマーク
        Dim DrawWork As Graphics

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For I = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For J = 0 To ch_Teki1_1_V18_108_En_Val2_0_0_MAX

                    If ch_Teki1_1_V18_108_En_Val2_0_0_active(I, J) = 1 Then
                        Dim myMatrix As New Drawing2D.Matrix()
                        ' The sprite turns about the bullet's own point by its heading in degrees
                        ' plus 135, rounded by CInt. For dr = pi the turn is 315 degrees.
                        myMatrix.RotateAt(CInt(135 + ch_Teki1_1_V18_108_En_Val2_0_0_dr(I, J) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J)), CInt(ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J))))

                        ' A new Graphics starts with the identity transform, so the Transform set
                        ' next affects only this bullet.
                        DrawWork = Graphics.FromImage(CanvasWork)

                        DrawWork.Transform = myMatrix
                        ' The 40 by 18 source area is drawn at (x - 20, y - 9), which centres the
                        ' sprite on the rotation pivot so the bullet turns in place.
                        DrawWork.DrawImage(PicSt2_Fbs2_0_Val01.Image,
                    New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_Val2_0_0_x(I, J) - 20), CInt(ch_Teki1_1_V18_108_En_Val2_0_0_y(I, J) - 9)), New Size(40, 18)),
                                          New Rectangle(New Point(0, 0), New Size(40, 18)), GraphicsUnit.Pixel)
                        ' Disposing both objects here frees their GDI+ resources before the next
                        ' slot builds its own pair with a different rotation.
                        DrawWork.Dispose()
                        myMatrix.Dispose()
                        'キャンバスに描く
                    End If
                Next
            Next

        End If
    End Sub
    '------------------------------------------------------------------------------------------------------------------------
    '  敵１種類２(青２色機雷)（バージョンアップ用）
    '-----------------------------------------------------------------------------------------------------------------------
    Public Sub InitTeki1_1_MJ_V18_108_En_Val2_0_0()

        ' Resets every row and slot of the second pattern. Positions are parked at (3830, 360),
        ' which is past Move's x bound. Speeds, heading and per-slot fields are zeroed and active
        ' is cleared.
        For I = 0 To ch_Teki1_1_MAX

            For J = 0 To ch_Teki1_1_MJ_V18_108_En_Val2_0_0_MAX
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) = 3830
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) = 360
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dx(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dy(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_drt(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_acnt(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_stf(I, J) = 0

                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon(I, J) = 0
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon_cnt(I, J) = 0

                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(I, J) = 0
            Next
            ' Zeroing the row counter makes the next Set call start a fresh 200-call schedule.
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(I) = 0

        Next
    End Sub
    Public Sub PutTeki1_1_MJ_V18_108_En_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is armed. Calling Put on a live slot does nothing, so a bullet
        ' already in flight keeps its path.
        If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                ' The launch point is written only for the spawning row in stages 1 to 7.
                ' Otherwise the slot keeps whatever coordinates it had, such as the parked point
                ' Init sets.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants sum to -67 in x and +24 in y. The ring starts 520 pixels from
                    ' (Px - 67, Py + 24), at angle pi minus half of ch_Teki1_1_Rtk1_2 degrees.
                    ' With Rtk1_2 = 0 the start is (Px - 587, Py + 24); with Rtk1_2 = 60 the angle
                    ' is 150 degrees, giving about (Px - 517, Py + 284).
                    ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 447 + 520) +
                                                    520 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 + 25 + 50) +
                                                    520 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)

                End If
            End If


            ' Slots 0 to 107 move 16 pixels per Move call on each axis factor. An index outside
            ' that range keeps its previous speeds and heading.
            If 0 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' The heading is pi plus 20 degrees times the slot's position within its block of 18,
            ' so each block spans a full circle. Slot 0 heads along -x, slot 19 heads at 200
            ' degrees, and slot 27 heads at 360 degrees, along +x.
            If 0 <= Kazu1 And Kazu1 <= 17 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 _
                            + Math.PI

            End If
            If 18 <= Kazu1 And Kazu1 <= 35 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 36 <= Kazu1 And Kazu1 <= 53 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 54 <= Kazu1 And Kazu1 <= 71 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 72 <= Kazu1 And Kazu1 <= 89 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 90 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 _
                            + Math.PI
            End If
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Setting active to 1 makes Move advance the slot from its next call. It also blocks
            ' Put from re-arming the slot until Move parks it.
            ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub


    ''' <summary>
    ''' Follows the same 200-call ring schedule as the first pattern, but with this pattern's own
    ''' counter and slot arrays.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_V18_108_En_Val2_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ' The counter changes only for the spawning row. Other rows' counters stay at
                ' whatever Init set.
                ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) += 1
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 10 Then
                    For I = 0 To 17
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 15 Then
                    For I = 18 To 35
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 30 Then
                    For I = 36 To 53
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 35 Then
                    For I = 54 To 71
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 50 Then
                    For I = 72 To 89
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 55 Then
                    For I = 90 To 107
                        PutTeki1_1_MJ_V18_108_En_Val2_0_0(Kazu0, I)
                    Next
                End If


                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 0

                    End If

                Else
                    If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(Kazu0) = 0

                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Uses the same stepping, parking bounds and hit box as the first pattern's Move, on this
    ''' pattern's arrays. A hit sets the same shared ch_Jiki1_1_BonBon flag.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_V18_108_En_Val2_0_0()
        For I = 0 To ch_Teki1_1_MAX
            For J = 0 To ch_Teki1_1_MJ_V18_108_En_Val2_0_0_MAX
                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(I, J) = 1 Then
                    ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) += ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dx(I, J) * Math.Cos(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(I, J))
                    ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) += ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dy(I, J) * Math.Sin(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(I, J))
                    If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) <= -60 Or ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) >= 1340 _
                        Or ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) <= -60 Or ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) >= 780 Then
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) = 3830
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) = 355
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dx(I, J) = 0
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dy(I, J) = 0
                        ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(I, J) = 0
                    End If
                    ' As in the first pattern, a slot parked earlier in this pass still reaches
                    ' the box test at x = 3830.
                    If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Draws with the same sprite image and the same 135-degree offset as the first pattern, so
    ''' both patterns look alike on screen.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_V18_108_En_Val2_0_0(ByVal CanvasWork As Bitmap)
        'ｱｲｷｬｯﾁマーク
        Dim DrawWork As Graphics

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For I = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For J = 0 To ch_Teki1_1_MJ_V18_108_En_Val2_0_0_MAX

                    If ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(I, J) = 1 Then
                        Dim myMatrix As New Drawing2D.Matrix()
                        ' With the heading in degrees plus 135, slot 9 of a block (dr = 2pi) turns
                        ' to 495, which rotates the same as 135.
                        myMatrix.RotateAt(CInt(135 + ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(I, J) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J)), CInt(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J))))

                        DrawWork = Graphics.FromImage(CanvasWork)

                        DrawWork.Transform = myMatrix
                        DrawWork.DrawImage(PicSt2_Fbs2_0_Val01.Image,
                    New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(I, J) - 20), CInt(ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(I, J) - 9)), New Size(40, 18)),
                                          New Rectangle(New Point(0, 0), New Size(40, 18)), GraphicsUnit.Pixel)
                        DrawWork.Dispose()
                        myMatrix.Dispose()
                        'キャンバスに描く
                    End If
                Next
            Next

        End If
    End Sub

    '------------------------------------------------------------------------------------------------------------------------
    '  敵１種類３(パープル)（バージョンアップ用）
    '-----------------------------------------------------------------------------------------------------------------------
    Public Sub InitTeki1_1_V18_108_En_Val3_0_0()

        ' Resets every row and slot of the third pattern in the same way as the second: parked at
        ' (3830, 360), fields zeroed, inactive, with a zero spawn counter.
        For I = 0 To ch_Teki1_1_MAX

            For J = 0 To ch_Teki1_1_V18_108_En_Val3_0_0_MAX
                ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) = 3830
                ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) = 360
                ch_Teki1_1_V18_108_En_Val3_0_0_dx(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_dy(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_drt(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_acnt(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_stf(I, J) = 0

                ch_Teki1_1_V18_108_En_Val3_0_0_bonbon(I, J) = 0
                ch_Teki1_1_V18_108_En_Val3_0_0_bonbon_cnt(I, J) = 0

                ch_Teki1_1_V18_108_En_Val3_0_0_active(I, J) = 0
            Next
            ch_Teki1_1_V18_108_En_Val3_0_0_cnt(I) = 0

        Next
    End Sub
    Public Sub PutTeki1_1_V18_108_En_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Arming is skipped for an active slot, so rings already in flight are never overwritten.
        If ch_Teki1_1_V18_108_En_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The x constants sum to +54, and the radius is 476 at angle pi minus 0.3
                    ' times ch_Teki1_1_Rtk1_2 degrees. With Rtk1_2 = 0, x starts at Px - 422.
                    ch_Teki1_1_V18_108_En_Val3_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) - 167 + 227 - 18 - 59 - 405 + 476) +
                                                    476 * Math.Cos(Math.PI - 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ' The y constants sum to +218, reduced by 3 times ch_Teki1_1_Rt1_2 plus
                    ' ch_Teki1_1_Rt1_3. With all three angles at 0 the start is Py + 218; with
                    ' Rt1_2 = 10 it is Py + 188.
                    ch_Teki1_1_V18_108_En_Val3_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 60) +
                                                    476 * Math.Sin(Math.PI - 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)

                End If
            End If


            ' Gives the same speed of 16 per call as the other patterns, for slots 0 to 107 only.
            If 0 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val3_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Uses the same 20-degree spacing: heading is pi plus 20 times the offset within the
            ' block, in radians, so every block of 18 spans a full circle.
            If 0 <= Kazu1 And Kazu1 <= 17 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180 _
                            + Math.PI

            End If
            If 18 <= Kazu1 And Kazu1 <= 35 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 36 <= Kazu1 And Kazu1 <= 53 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 54 <= Kazu1 And Kazu1 <= 71 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 72 <= Kazu1 And Kazu1 <= 89 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180 _
                            + Math.PI
            End If
            If 90 <= Kazu1 And Kazu1 <= 107 Then
                ch_Teki1_1_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180 _
                            + Math.PI
            End If
            ch_Teki1_1_V18_108_En_Val3_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            ' Both stf and active become 1 on arming, while Init and the parking step in Move
            ' leave stf untouched except to zero it at Init.
            ch_Teki1_1_V18_108_En_Val3_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V18_108_En_Val3_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub


    ''' <summary>
    ''' Uses the same counts 10, 15, 30, 35, 50 and 55 for this pattern's rings, and the same reset
    ''' at 200. Only the spawning row counts.
    ''' </summary>
    Public Sub SetTeki1_1_V18_108_En_Val3_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ' If this counter was last reset together with the others, all three patterns fire
                ' their rings on the same calls.
                ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) += 1
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 10 Then
                    For I = 0 To 17
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 15 Then
                    For I = 18 To 35
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 30 Then
                    For I = 36 To 53
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 35 Then
                    For I = 54 To 71
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 50 Then
                    For I = 72 To 89
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If
                If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 55 Then
                    For I = 90 To 107
                        PutTeki1_1_V18_108_En_Val3_0_0(Kazu0, I)
                    Next
                End If


                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 0

                    End If

                Else
                    If ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_V18_108_En_Val3_0_0_cnt(Kazu0) = 0

                    End If
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Steps, parks and hit-tests this pattern's slots exactly like the other two Move methods,
    ''' across all enemy rows.
    ''' </summary>
    Public Sub MoveTeki1_1_V18_108_En_Val3_0_0()
        For I = 0 To ch_Teki1_1_MAX
            For J = 0 To ch_Teki1_1_V18_108_En_Val3_0_0_MAX
                If ch_Teki1_1_V18_108_En_Val3_0_0_active(I, J) = 1 Then
                    ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) += ch_Teki1_1_V18_108_En_Val3_0_0_dx(I, J) * Math.Cos(ch_Teki1_1_V18_108_En_Val3_0_0_dr(I, J))
                    ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) += ch_Teki1_1_V18_108_En_Val3_0_0_dy(I, J) * Math.Sin(ch_Teki1_1_V18_108_En_Val3_0_0_dr(I, J))
                    ' The parking bounds are the same -60 to 1340 in x and -60 to 780 in y, and
                    ' the parked point is (3830, 355).
                    If ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) <= -60 Or ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) >= 1340 _
                        Or ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) <= -60 Or ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) >= 780 Then
                        ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) = 3830
                        ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) = 355
                        ch_Teki1_1_V18_108_En_Val3_0_0_dx(I, J) = 0
                        ch_Teki1_1_V18_108_En_Val3_0_0_dy(I, J) = 0
                        ch_Teki1_1_V18_108_En_Val3_0_0_active(I, J) = 0
                    End If
                    If ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is the same 30 by 40 area from (Px+20, Py+30) to (Px+50,
                            ' Py+70). A hit only raises ch_Jiki1_1_BonBon; the slot stays active.
                            If ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_V18_108_En_Val3_0_0_x(I, J) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_V18_108_En_Val3_0_0_y(I, J) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If


                End If
            Next
        Next

    End Sub

End Class
