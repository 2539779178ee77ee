' Runs two mirror-image sets of moving sprites launched from enemy slot 33 while m_Back_No is 1 to
' 7, each set held in parallel arrays indexed by (enemy, slot). The Set routine is called once per
' frame and advances a per-enemy counter; at fixed counts it calls Put to activate pairs of slots.
' Move then turns each active sprite through a pattern routine, advances its position, parks and
' deactivates it when it leaves the field, and raises ch_Jiki1_1_BonBon on contact with the player
' box. Draw renders the active sprites rotated to their heading, and the Init routines reset the
' MJ and V3 arrays to the parked, inactive state.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Activates one V2 slot. The start point lies on a circle of radius 153 around an offset from
    ''' the enemy's position, at angle -0.8 times ch_Teki1_1_Rtk1_2, and the heading uses the same
    ''' angle. For example, with Rtk1_2 = 0 the start is (Px + 73, Py - 75) and dr = 0.
    ''' </summary>
    Sub PutTeki1_1_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A slot that is still active is left alone, so a spawn tick never restarts a sprite that
        ' is still flying.
        If ch_Teki1_1_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ch_Teki1_1_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (80) + (150 + 3) * Cos(-0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (45) + (60) - (90) + (150 + 3) * Sin(-0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_V2_Val1_0_0_dx(Kazu0, Kazu1) = (15)
                    ch_Teki1_1_V2_Val1_0_0_dy(Kazu0, Kazu1) = (15)
                    ch_Teki1_1_V2_Val1_0_0_dr(Kazu0, Kazu1) = -0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180  '回転角度


                End If
            End If

            ' The timers and flags below are reset outside the background and slot check, so they
            ' are cleared for any Kazu0.
            ch_Teki1_1_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active last makes the slot visible to Move and Draw from the next pass
            ' onward.
            ch_Teki1_1_V2_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Activates a single slot ie1 when the counter reaches 5 + 5 * ie1, so slot 3 fires at count
    ''' 20.
    ''' </summary>
    Sub Set_Put1_Teki1_1_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V2_Val1_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_V2_Val1_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Same schedule as Set_Put1, but fires a pair: slot ie1 and slot ie1 + 20. Move gives the
    ''' upper half a heading 8 degrees larger, so each spawn tick produces two sprites on diverging
    ''' paths.
    ''' </summary>
    Sub Set_Put3_Teki1_1_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V2_Val1_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_V2_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Val1_0_0(Kazu0, 20 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Spawn driver for the V2 set, called once per frame. It takes effect only when m_Back_No is 1
    ''' to 7 and Kazu0 is 33.
    ''' </summary>
    Sub SetTeki1_1_V2_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = 33 Then
            ' The counter is incremented before the checks. The first pair spawns on the fifth
            ' call, and later pairs follow at counts 10, 15 and so on.
            ch_Teki1_1_V2_Val1_0_0_cnt(Kazu0) += 1
            ' Counts 5 through 100 in steps of 5 trigger the twenty pairs (slots 0-19 with 20-39).
            ' Counts 101 to 199 trigger nothing.
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_V2_Val1_0_0(Kazu0, ie1)
            Next
            ' Wrapping at 200 gives a 200-call cycle: a 100-call burst followed by a 100-call
            ' pause.
            If ch_Teki1_1_V2_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub


    ''' <summary>
    ''' Pattern that holds the heading fixed at Suuji1 degrees while drt is 1 to 300. The timer then
    ''' wraps to 0, and the caller's next increment starts the cycle again.
    ''' </summary>
    Sub MovePtnTeki1_1_V2_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Turning pattern. On ticks 1 to 3 the heading is set to Suuji1 degrees. From tick 4 to 300 it
    ''' grows by Suuji2 degrees each tick, so with Suuji2 = 1 it has turned 297 degrees by tick 300.
    ''' </summary>
    Sub MovePtnTeki1_1_V2_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If

        ' Resetting to 0 at 301 makes the next call re-run ticks 1 to 3, which snaps the heading
        ' back to Suuji1.
        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' Three-stage turn. Ticks 1 to 3 set Suuji1. From tick 4 up to ch_Teki1_1_Bkf1_1_Hn1_1_MAX,
    ''' Suuji2 is added each tick, and from tick 24 to 400 Suuji3 is added. Where the two ranges
    ''' overlap, both turn rates apply in the same tick.
    ''' </summary>
    Sub MovePtnTeki1_1_V2_Val1_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If

        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) += Suuji3 * PI / 180
        End If

        ' The cycle length here is 400 ticks, wrapping at 401.
        If ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' Per-frame update for every active V2 slot of every enemy. It steers, moves, culls, then
    ''' tests for a hit, in that order, so a sprite culled this frame sits at the parking spot
    ''' during the hit test.
    ''' </summary>
    Sub MoveTeki1_1_V2_Val1_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_V2_Val1_0_0_MAX
                If ch_Teki1_1_V2_Val1_0_0_active(i, j) = 1 Then


                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i = 33 Then

                            ' drt counts frames since Put cleared it, and it drives the pattern
                            ' routine's stages.
                            ch_Teki1_1_V2_Val1_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' The heading argument is a Double passed to an Integer parameter,
                                ' so it is rounded to whole degrees. With Rtk1_2 = 10 the start
                                ' heading is 188 - 8 = 180 degrees, and it then turns 1 degree per
                                ' frame.
                                MovePtnTeki1_1_V2_Val1_0_0_n56(i, j, 188 - 0.8 * ch_Teki1_1_Rtk1_2(i), 1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_V2_Val1_0_0_n56(i, j, 196 - 0.8 * ch_Teki1_1_Rtk1_2(i), 1)
                            End If

                        End If
                    End If

                    ' Motion is polar: dx and dy act as speed along cos and sin of the heading. At
                    ' dr = 188 degrees with speed 15, a step moves about -14.9 in x and -2.1 in y.
                    ch_Teki1_1_V2_Val1_0_0_x(i, j) += ch_Teki1_1_V2_Val1_0_0_dx(i, j) * Cos(ch_Teki1_1_V2_Val1_0_0_dr(i, j))
                    ch_Teki1_1_V2_Val1_0_0_y(i, j) += ch_Teki1_1_V2_Val1_0_0_dy(i, j) * Sin(ch_Teki1_1_V2_Val1_0_0_dr(i, j))

                    ' Leaving the window -60 < x < 1340, -600 < y < 1320 parks the sprite at
                    ' (3830, 355) with zero speed and frees its slot for a later Put.
                    If ch_Teki1_1_V2_Val1_0_0_x(i, j) <= -60 Or ch_Teki1_1_V2_Val1_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V2_Val1_0_0_y(i, j) <= -600 Or ch_Teki1_1_V2_Val1_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_V2_Val1_0_0_x(i, j) = (3830)
                        ch_Teki1_1_V2_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_V2_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_V2_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_V2_Val1_0_0_active(i, j) = 0
                    End If

                    ' The hit box is 40 wide and 20 tall, offset (30, 20) from the player's
                    ' origin. Any active sprite inside it sets ch_Jiki1_1_BonBon to 1.
                    If ch_Teki1_1_V2_Val1_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V2_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V2_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V2_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V2_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws each active V2 sprite of enemy 33 onto CanvasWork, only while m_Back_No is 1 to 7.
    ''' </summary>
    Sub DrawTeki1_1_V2_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For i As Integer = 33 To 33
                For j As Integer = 0 To ch_Teki1_1_V2_Val1_0_0_MAX
                    If ch_Teki1_1_V2_Val1_0_0_active(i, j) = 1 Then
                        Dim g1 As Graphics
                        Dim myMatrix As New Drawing2D.Matrix()
                        ' The rotation is 180 degrees plus the heading, truncated to whole degrees
                        ' by CInt and centred on the sprite's position, so the image turns in
                        ' place with its direction of travel.
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_V2_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_V2_Val1_0_0_x(i, j), ch_Teki1_1_V2_Val1_0_0_y(i, j)))

                        ' A fresh Graphics object receives the transform for each sprite. Both it
                        ' and the matrix are disposed below, so no transform carries over to the
                        ' next sprite.
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = myMatrix

                        If i = 33 Then
                            ' Copies the 52x22 top-left region of the source image into a 52x22
                            ' box centred on (x, y). The offsets -26 and -11 are half the width
                            ' and height.
                            g1.DrawImage(PicSt2_Sfs2_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V2_Val1_0_0_x(i, j) - 26, ch_Teki1_1_V2_Val1_0_0_y(i, j) - 11), New Size(52, 22)), New Rectangle(New Point(0, 0), New Size(52, 22)), GraphicsUnit.Pixel) '描画

                        End If
                        g1.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets every MJ slot of every enemy to the parked position (3830, 355), with zero speed,
    ''' cleared timers and flags, and inactive. It also clears each enemy's spawn counter, so the
    ''' next Set call starts a fresh 200-call cycle.
    ''' </summary>
    Sub InitTeki1_1_MJ_V2_Val1_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_MJ_V2_Val1_0_0_MAX


                ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) = (3830)
                ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) = 355
                ch_Teki1_1_MJ_V2_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_MJ_V2_Val1_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_MJ_V2_Val1_0_0_cnt(i) = 0
        Next

    End Sub
    ''' <summary>
    ''' Mirror of the V2 Put. The angle is +0.8 times Rtk1_2, so for the same Rtk1_2 the start point
    ''' and heading reflect the V2 ones across the horizontal axis through the circle's centre.
    ''' </summary>
    Sub PutTeki1_1_MJ_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ch_Teki1_1_MJ_V2_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (80) + (150 + 3) * Cos(0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V2_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (45) + (60) - (90) + (150 + 3) * Sin(0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V2_Val1_0_0_dx(Kazu0, Kazu1) = (15)
                    ch_Teki1_1_MJ_V2_Val1_0_0_dy(Kazu0, Kazu1) = (15)
                    ch_Teki1_1_MJ_V2_Val1_0_0_dr(Kazu0, Kazu1) = 0.80 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180  '回転角度


                End If
            End If

            ch_Teki1_1_MJ_V2_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V2_Val1_0_0_acnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_MJ_V2_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V2_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V2_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V2_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    Sub Set_Put1_Teki1_1_MJ_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_MJ_V2_Val1_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Pairs MJ slot ie1 with slot ie1 + 20 on the same 5 + 5 * ie1 schedule as the V2 set.
    ''' </summary>
    Sub Set_Put3_Teki1_1_MJ_V2_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_cnt(Kazu0) = (5 + 5 * ie1) Then
            PutTeki1_1_MJ_V2_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V2_Val1_0_0(Kazu0, 20 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Same 200-call burst-and-pause cycle as the V2 driver, kept on its own counter. If both
    ''' drivers are called each frame from the same reset, the two sets fire in step.
    ''' </summary>
    Sub SetTeki1_1_MJ_V2_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 And Kazu0 = 33 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_cnt(Kazu0) += 1
            For ie1 As Integer = 0 To 19
                Set_Put3_Teki1_1_MJ_V2_Val1_0_0(Kazu0, ie1)
            Next
            If ch_Teki1_1_MJ_V2_Val1_0_0_cnt(Kazu0) >= 200 Then
                ch_Teki1_1_MJ_V2_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If


    End Sub


    ''' <summary>
    ''' MJ copy of the fixed-heading pattern: heading held at Suuji1 for ticks 1 to 300, then wrap.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_V2_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    ''' <summary>
    ''' MJ copy of the turning pattern, with the same 3-tick setup, the 297-tick turn and the wrap
    ''' at 301.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_V2_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub

    ''' <summary>
    ''' MJ copy of the three-stage turn, with the same overlapping ranges and the wrap at 401.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_V2_Val1_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) += Suuji2 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_dr(ie0, ie1) += Suuji3 * PI / 180
        End If

        If ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_MJ_V2_Val1_0_0_drt(ie0, ie1) = 0
        End If

    End Sub


    Sub MoveTeki1_1_MJ_V2_Val1_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_MJ_V2_Val1_0_0_MAX
                If ch_Teki1_1_MJ_V2_Val1_0_0_active(i, j) = 1 Then


                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i = 33 Then

                            ch_Teki1_1_MJ_V2_Val1_0_0_drt(i, j) += 1
                            If j >= 0 And j <= 19 Then
                                ' The heading is 188 + 0.8 * Rtk1_2 degrees, mirroring V2's 188 -
                                ' 0.8 * Rtk1_2. With Rtk1_2 = 10 it starts at 196 and then turns 1
                                ' degree per frame.
                                MovePtnTeki1_1_MJ_V2_Val1_0_0_n56(i, j, 188 + 0.8 * ch_Teki1_1_Rtk1_2(i), 1)
                            End If
                            If j >= 20 And j <= 39 Then
                                MovePtnTeki1_1_MJ_V2_Val1_0_0_n56(i, j, 196 + 0.8 * ch_Teki1_1_Rtk1_2(i), 1)
                            End If

                        End If
                    End If

                    ' Same polar step as V2: speed 15 along the current heading.
                    ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) += ch_Teki1_1_MJ_V2_Val1_0_0_dx(i, j) * Cos(ch_Teki1_1_MJ_V2_Val1_0_0_dr(i, j))
                    ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) += ch_Teki1_1_MJ_V2_Val1_0_0_dy(i, j) * Sin(ch_Teki1_1_MJ_V2_Val1_0_0_dr(i, j))

                    ' Same cull window and parking spot as V2, which frees the slot for reuse.
                    If ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) <= -60 Or ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) >= 1340 Or ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) <= -600 Or ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) = (3830)
                        ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_MJ_V2_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_V2_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_V2_Val1_0_0_active(i, j) = 0
                    End If

                    ' Shares the same hit box and the same ch_Jiki1_1_BonBon flag with the V2 set,
                    ' so a touch from either set counts.
                    If ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Renders MJ sprites with the same image, size and rotation rule as the V2 draw.
    ''' </summary>
    Sub DrawTeki1_1_MJ_V2_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For i As Integer = 33 To 33
                For j As Integer = 0 To ch_Teki1_1_MJ_V2_Val1_0_0_MAX
                    If ch_Teki1_1_MJ_V2_Val1_0_0_active(i, j) = 1 Then
                        Dim g1 As Graphics
                        Dim myMatrix As New Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_V2_Val1_0_0_dr(i, j) * 180 / PI), New Point(ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j), ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j)))

                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = myMatrix

                        If i = 33 Then
                            g1.DrawImage(PicSt2_Sfs2_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_MJ_V2_Val1_0_0_x(i, j) - 26, ch_Teki1_1_MJ_V2_Val1_0_0_y(i, j) - 11), New Size(52, 22)), New Rectangle(New Point(0, 0), New Size(52, 22)), GraphicsUnit.Pixel) '描画

                        End If
                        g1.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets all V3 slots to the parked, inactive state and zeroes each enemy's V3 counter,
    ''' matching the MJ initialiser field for field.
    ''' </summary>
    Sub InitTeki1_1_V3_Val0_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Teki1_1_V3_Val0_0_0_MAX


                ch_Teki1_1_V3_Val0_0_0_x(i, j) = (3830)
                ch_Teki1_1_V3_Val0_0_0_y(i, j) = 355
                ch_Teki1_1_V3_Val0_0_0_dx(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dy(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_dr(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_drt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_acnt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_stf(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V3_Val0_0_0_active(i, j) = 0
            Next
            ' The counter is cleared once per enemy, after all of that enemy's slots are reset.
            ch_Teki1_1_V3_Val0_0_0_cnt(i) = 0
        Next

    End Sub
End Class
