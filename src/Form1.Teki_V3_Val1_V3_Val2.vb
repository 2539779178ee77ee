' Runs pools of enemy shots for two shot types, indexed by emitter number (first dimension) and
' slot (second), and does work only while m_Back_No is 1 to 7. Each frame, SetTeki raises a
' per-emitter counter, and Set_Put3 calls Put to fill three slots at once every fifth tick.
' MoveTeki increments each live shot's drt age, hands it to a MovePtn helper that sets or turns
' the heading dr, steps x/y by speed times cos/sin, retires shots that leave the bounds and raises
' ch_Jiki1_1_BonBon on contact. DrawTeki paints each live shot rotated to its heading. All state
' lives in Form1 arrays shared with the rest of the class.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Activates one slot for emitter Kazu0. It places the shot relative to the emitter's
    ''' ch_Teki1_1_Px/Py, gives it speed 15 on both axes, sets its heading and clears its per-shot
    ''' counters.
    ''' </summary>
    Public Sub PutTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' A live slot is left untouched, so a volley that lands on a slot still in flight skips
        ' that slot.
        If ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            ' The reset and activation below run even when no emitter branch matches, so x, y, dx,
            ' dy and dr then keep whatever they held before.
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If Kazu0 = 18 Then
                    ' The radius factor is 1, so the spawn point moves less than a pixel around a
                    ' fixed offset of (-63, +96). With all three Rt values at 0 the angle is
                    ' 180+135 = 315 degrees, giving x = Px - 63 + 0.707 and y = Py + 96 - 0.707.
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 12 + 1 * Math.Cos(Math.PI + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 21 + 105 + 1 * Math.Sin(Math.PI + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
                    ' Heading in radians, using the same angle as the spawn offset. Each unit of
                    ' Rt1_3, Rt1_4 or Rt1_5 turns it 4.5 degrees clockwise in screen terms.
                    ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180
                End If

                ' The offsets sum to (+197, -114). The Kazu0 = 24 block runs after this one, so it
                ' overwrites this one when 24 lies in this range.
                If Kazu0 >= 21 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 + 364
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114
                    ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
                    ' With the +y-down screen axis, 320 degrees points right and upward. MoveTeki
                    ' replaces this value on the shot's first frame.
                    ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = 5.585053606381854 '(320 * PI / 180)
                End If

                ' The offsets sum to (-147, +158).
                If Kazu0 = 24 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 65 + 45 + 61 - 113
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 51 + 52 + 44 + 21 + 20
                    ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = 5.585053606381854 '(320 * PI / 180)
                End If

                ' The offsets sum to (-281, +154), and the y offset also adds the value of
                ' ch_Teki1_1_Bkf1_1_Hn1_1_MAX. A heading of PI means cos = -1, so the shot travels
                ' straight left.
                If Kazu0 = 33 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 + 36 - 112
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 4 + 133 + ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                    ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If

                ' Spawn x shifts left 4 pixels per unit of Rt1_3 and y shifts down 2 per unit of
                ' Rt1_4, around base offsets of (-46, +40).
                If Kazu0 = 34 Or Kazu0 = 35 Then
                    ch_Teki1_1_V3_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 20 - 39 - 116 + 40 - 4 * ch_Teki1_1_Rt1_3(Kazu0) + 89
                    ch_Teki1_1_V3_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 40 + 25 + 38 - 20 + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 37
                    ch_Teki1_1_V3_Val1_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If

            End If

            ' drt is the age counter the MovePtn helpers read. Starting it at 0 means the first
            ' MoveTeki frame sees 1 and applies the pattern's starting heading.
            ch_Teki1_1_V3_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V3_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ' Setting active last keeps MoveTeki and DrawTeki from acting on the slot until every
            ' field above is written.
            ch_Teki1_1_V3_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Single-slot form of Set_Put3. Slot ie1 fires when the counter reaches 5 + 5*ie1, for example
    ''' tick 15 for ie1 = 2.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)
    End Sub

    ''' <summary>
    ''' Fills three slots in the same tick, one in each block of twenty (0-19, 20-39, 40-59).
    ''' MoveTeki gives each block its own angle, so one volley spreads into three streams. Slot 59
    ''' is written, so the second array dimension must hold at least 60 entries.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val1_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Call once per frame for each emitter. Only the emitters listed below advance a counter.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 18 Or
                (Kazu0 >= 21 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Or
                Kazu0 = 24 Or
                Kazu0 = 33 Or Kazu0 = 34 Or Kazu0 = 35 Then

                ' Counting starts at 1 after a reset, because the increment comes before the spawn
                ' checks.
                ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) += 1

                ' The trigger values 5 + 5*ie1 are distinct, so at most one ie1 matches per tick.
                ' Volleys land on ticks 5, 10, ... 100, which gives twenty volleys of three shots.
                For ie1 As Integer = 0 To 19
                    Set_Put3_Teki1_1_V3_Val1_0_0(Kazu0, ie1)
                Next

                ' Ticks 101 to 199 spawn nothing. On tick 200 the counter drops to 0 and the next
                ' call makes it 1, so the pattern repeats every 200 calls.
                If ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V3_Val1_0_0_cnt(Kazu0) = 0

            End If
        End If

    End Sub

    ''' <summary>
    ''' Holds the heading at a fixed Suuji1 degrees for ages 1 to 300. Past 300, drt returns to 0
    ''' and the cycle starts over on the next increment.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val1_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Sets the heading to Suuji1 degrees for ages 1 to 5, then turns it Suuji2 degrees per frame.
    ''' With 180 and -1, the shot flies left for five frames, is at 179 degrees on frame 6 and at
    ''' 175 degrees on frame 10.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val1_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        ' After the reset the next frame's age is 1 again, so the heading snaps back to Suuji1.
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Three phases: a fixed Suuji1 heading for ages 1 to 3, a turn of Suuji2 per frame from age 4
    ''' up to ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and a turn of Suuji3 per frame from age 24 to 400.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val1_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        ' When ch_Teki1_1_Bkf1_1_Hn1_1_MAX is 24 or more, this window overlaps the one above, and
        ' both turns add on the same frame. With -6 and -1 that is -7 degrees per frame.
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        If ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Visits every emitter and slot, but only active slots are steered, moved, retired or
    ''' hit-tested.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val1_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V3_Val1_0_0_MAX
                If ch_Teki1_1_V3_Val1_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then

                        ' The pattern is applied before the position update, so on a shot's first
                        ' frame the heading set by Put is replaced before the shot moves.
                        If ie0 = 18 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) += 1
                            ' Matches Put's heading, rounded by CInt. CInt rounds halves to even,
                            ' so Rt1_3 = 1 with the others at 0 gives 180 + 130.5 = 310.5 and then
                            ' 310 degrees.
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, CInt(180 + (135 - 4.5 * ch_Teki1_1_Rt1_3(ie0) - 4.5 * ch_Teki1_1_Rt1_4(ie0) - 4.5 * ch_Teki1_1_Rt1_5(ie0))), -1)
                            ' The second and third slot blocks start 8 and 16 degrees lower, which
                            ' fans each volley into three streams.
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, CInt(172 + (135 - 4.5 * ch_Teki1_1_Rt1_3(ie0) - 4.5 * ch_Teki1_1_Rt1_4(ie0) - 4.5 * ch_Teki1_1_Rt1_5(ie0))), -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, CInt(164 + (135 - 4.5 * ch_Teki1_1_Rt1_3(ie0) - 4.5 * ch_Teki1_1_Rt1_4(ie0) - 4.5 * ch_Teki1_1_Rt1_5(ie0))), -1)
                        End If

                        ' When 24 lies in this range, the Kazu0 = 24 block also runs for it, so
                        ' drt rises by two per frame and the later pattern call decides the
                        ' heading.
                        If ie0 >= 21 And ie0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56_p2(ie0, ie1, 320, -6, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56_p2(ie0, ie1, 328, -6, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56_p2(ie0, ie1, 312, -6, -1)
                        End If

                        ' The three streams start at 180, 188 and 172 degrees: left, and 8 degrees
                        ' either side of it.
                        If ie0 = 24 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 180, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 188, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 172, -1)
                        End If

                        ' The streams start at 180, 173 and 166 degrees, 7 degrees apart.
                        If ie0 = 33 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 180, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 173, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 166, -1)
                        End If

                        ' Emitters 34 and 35 share one spread: 180, 172 and 164 degrees.
                        If ie0 = 34 Or ie0 = 35 Then
                            ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 180, -1)
                            If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 172, -1)
                            If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V3_Val1_0_0_n56(ie0, ie1, 164, -1)
                        End If

                    End If

                    'Move(共通)
                    ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_V3_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_V3_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1))
                    ' Retirement bounds are asymmetric: from -60 to 1340 horizontally and from
                    ' -600 to 1320 vertically.
                    If ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) >= 1340 Or ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) >= 1320 Then
                        ' Parking the shot at the same off-screen point InitTeki uses and zeroing
                        ' its speed lets Put reuse the slot later.
                        ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) = 3830 '画面外へ
                        ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V3_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val1_0_0_active(ie0, ie1) = 0
                    End If

                    'ボンボンチェック
                    If ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) > 0 Then
                        ' The check runs when the player is active or not yet hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 by 20 pixels, offset (+30..+70, +20..+40) from the
                            ' player's Px/Py. The shot stays active after a hit, and only the
                            ' player flag changes.
                            If ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws on CanvasWork in three passes over fixed emitter ranges: 18, 21 to 24, and 33 to 35.
    ''' Each active slot gets its own rotation matrix and Graphics, both disposed before the next
    ''' slot.
    ''' </summary>
    Public Sub DrawTeki1_1_V3_Val1_0_0(ByVal CanvasWork As Bitmap)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            Dim ie1 As Integer
            ' The Do loop runs once here, since it starts and ends at 18.
            Dim ie0 As Integer = 18
            Do
                For ie1 = 0 To ch_Teki1_1_V3_Val1_0_0_MAX
                    If ch_Teki1_1_V3_Val1_0_0_active(ie0, ie1) = 1 Then

                        Dim Mtx20 As New System.Drawing.Drawing2D.Matrix
                        ' Rotates about the shot centre by 180 plus the heading in whole degrees.
                        ' A shot with dr = PI gets 360 degrees, so the sprite is drawn as stored
                        ' when the shot flies left.
                        Mtx20.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI),
                                       New Point(
                                       CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1)),
                                       CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1))))

                        ' A fresh Graphics per slot picks up that slot's transform. The Graphics
                        ' and the matrix are disposed below.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx20

                        If ie0 = 18 Then
                            ' The 52x24 destination is offset by half its size, so the sprite is
                            ' centred on x/y. Source and destination sizes match, so there is no
                            ' scaling.
                            g.DrawImage(
                                   PicSt2_Sfs0_2_Val01.Image,
                                    New Rectangle(New Point(
                                    CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) - 26),
                                    CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) - 12)),
                                    New Size(52, 24)),
                                    New Rectangle(New Point(0, 0),
                                    New Size(52, 24)), GraphicsUnit.Pixel)

                        End If

                        ' Disposal happens inside the active check, so every object created for a
                        ' slot is released in the same iteration.
                        g.Dispose()
                        Mtx20.Dispose()

                    End If
                Next
                ie0 += 1
            Loop While ie0 <= 18

            Dim ie1b As Integer
            ' This pass covers emitters 21 to 24 only.
            Dim ie0b As Integer = 21
            Do
                For ie1b = 0 To ch_Teki1_1_V3_Val1_0_0_MAX
                    If ch_Teki1_1_V3_Val1_0_0_active(ie0b, ie1b) = 1 Then

                        Dim Mtx20 As New System.Drawing.Drawing2D.Matrix
                        Mtx20.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(ie0b, ie1b) * 180 / Math.PI),
                                       New Point(
                                       CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0b, ie1b)),
                                       CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0b, ie1b))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx20
                        ' When 24 lies in this range, both this sprite and the one below are drawn
                        ' for emitter 24.
                        If ie0b >= 21 And ie0b <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then

                            g.DrawImage(
                                   PicSt2_Robo0_0_Val01.Image,
                                    New Rectangle(New Point(
                                    CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0b, ie1b) - 25),
                                    CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0b, ie1b) - 15)),
                                    New Size(50, 30)),
                                    New Rectangle(New Point(0, 0),
                                    New Size(50, 30)), GraphicsUnit.Pixel)

                        End If

                        ' A 58x24 sprite centred by subtracting (29, 12).
                        If ie0b = 24 Then
                            g.DrawImage(
                                   PicSt2_Sfs1_5_Val00.Image,
                                    New Rectangle(New Point(
                                    CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0b, ie1b) - 29),
                                    CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0b, ie1b) - 12)),
                                    New Size(58, 24)),
                                    New Rectangle(New Point(0, 0),
                                    New Size(58, 24)), GraphicsUnit.Pixel)

                        End If
                        g.Dispose()
                        Mtx20.Dispose()
                    End If
                Next
                ie0b += 1
            Loop While ie0b <= 24

            Dim ie1c As Integer
            ' This pass covers emitters 33 to 35.
            Dim ie0c As Integer = 33
            Do
                For ie1c = 0 To ch_Teki1_1_V3_Val1_0_0_MAX
                    If ch_Teki1_1_V3_Val1_0_0_active(ie0c, ie1c) = 1 Then
                        Dim Mtx20 As New System.Drawing.Drawing2D.Matrix
                        Mtx20.RotateAt(CInt(180 + ch_Teki1_1_V3_Val1_0_0_dr(ie0c, ie1c) * 180 / Math.PI),
                                       New Point(
                                       CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0c, ie1c)),
                                       CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0c, ie1c))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx20
                        If ie0c = 33 Then
                            ' Source and destination widths both take the value of ch_Teki1_1_MAX,
                            ' so there is no horizontal scaling.
                            g.DrawImage(
                                  PicSt2_Sfs2_4_Val00.Image,
                                   New Rectangle(New Point(
                                   CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0c, ie1c) - 28),
                                   CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0c, ie1c) - 13)),
                                   New Size(ch_Teki1_1_MAX, 26)),
                                   New Rectangle(New Point(0, 0),
                                   New Size(ch_Teki1_1_MAX, 26)), GraphicsUnit.Pixel)

                        End If
                        ' Emitters 34 and 35 share one 50x24 sprite, centred by subtracting (25,
                        ' 12).
                        If ie0c = 34 Or ie0c = 35 Then
                            g.DrawImage(
                                  PicSt2_Sfs2_2_Op0_0_Val01.Image,
                                   New Rectangle(New Point(
                                   CInt(ch_Teki1_1_V3_Val1_0_0_x(ie0c, ie1c) - 25),
                                   CInt(ch_Teki1_1_V3_Val1_0_0_y(ie0c, ie1c) - 12)),
                                   New Size(50, 24)),
                                   New Rectangle(New Point(0, 0),
                                   New Size(50, 24)), GraphicsUnit.Pixel)

                        End If

                        g.Dispose()
                        Mtx20.Dispose()
                    End If
                Next
                ie0c += 1
            Loop While ie0c <= 35
        End If
    End Sub

    ''' <summary>
    ''' Returns every second-type slot to the parked state: off-screen at (3830, 355), motionless
    ''' and inactive. It also clears each emitter's spawn counter, so the next volley cycle starts
    ''' from tick 0.
    ''' </summary>
    Public Sub InitTeki1_1_V3_Val2_0_0()
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V3_Val2_0_0_MAX
                ch_Teki1_1_V3_Val2_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V3_Val2_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V3_Val2_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val2_0_0_active(ie0, ie1) = 0
            Next
            ch_Teki1_1_V3_Val2_0_0_cnt(ie0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same activation steps as the first-type Put, but only emitter 33 gets a position and
    ''' heading.
    ''' </summary>
    Public Sub PutTeki1_1_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V3_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then

                If Kazu0 = 33 Then
                    ' The spawn point sits 27 pixels from the pivot (Px - 43, Py - 27) along the
                    ' aim angle. With Rtk1_2 = 0 the angle is 180 degrees, so x = Px - 70 and y =
                    ' Py - 27.
                    ch_Teki1_1_V3_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + 37 + 27 * Math.Cos(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V3_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 - 42 + 27 * Math.Sin(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V3_Val2_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V3_Val2_0_0_dy(Kazu0, Kazu1) = 15
                    ' The heading equals the spawn angle, so the shot leaves along the same line
                    ' that placed it. Each unit of Rtk1_2 turns it 0.8 degrees.
                    ch_Teki1_1_V3_Val2_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
                End If

            End If

            ch_Teki1_1_V3_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val2_0_0_stf(Kazu0, Kazu1) = 1

            ch_Teki1_1_V3_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0

            ch_Teki1_1_V3_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub

    ''' <summary>
    ''' Fires slot ie1 of the second pool on tick 5 + 5*ie1.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_V3_Val2_0_0(Kazu0, ie1)
    End Sub

    ''' <summary>
    ''' Fills slots ie1, 20 + ie1 and 40 + ie1 of the second pool in one tick.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V3_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_V3_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val2_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val2_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val2_0_0(Kazu0, 40 + ie1)
        End If
    End Sub

    ''' <summary>
    ''' Advances the second pool's counter for emitter 33 only, with the same twenty volleys across
    ''' ticks 5 to 100 and the same 200-tick cycle as the first pool.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val2_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = 33 Then

                ch_Teki1_1_V3_Val2_0_0_cnt(Kazu0) += 1

                For ie1 As Integer = 0 To 19
                    Set_Put3_Teki1_1_V3_Val2_0_0(Kazu0, ie1)
                Next

                If ch_Teki1_1_V3_Val2_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V3_Val2_0_0_cnt(Kazu0) = 0

            End If
        End If

    End Sub

    ''' <summary>
    ''' Second-pool copy of the fixed-heading pattern: Suuji1 degrees for ages 1 to 300, then drt
    ''' returns to 0.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val2_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Second-pool copy of the turning pattern. It reads and writes only the Val2 arrays.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val2_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= 5 Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) = 0
    End Sub

    ''' <summary>
    ''' Second-pool copy of the three-phase pattern: Suuji1 for ages 1 to 3, Suuji2 per frame from
    ''' age 4 up to ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and Suuji3 per frame for ages 24 to 400.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V3_Val2_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= 3 Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        ' When ch_Teki1_1_Bkf1_1_Hn1_1_MAX is 24 or more, both turn amounts apply on the
        ' overlapping frames.
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) <= 400 Then ch_Teki1_1_V3_Val2_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        If ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) >= 401 Then ch_Teki1_1_V3_Val2_0_0_drt(ie0, ie1) = 0
    End Sub
End Class
