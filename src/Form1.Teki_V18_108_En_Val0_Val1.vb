' Runs 108-shot radial bullet patterns fired by stage-1 enemies, each group stored in parallel
' arrays indexed by enemy (0 to ch_Teki1_1_MAX) and bullet slot (0 to 107). In the Val0 and Val1
' groups, a per-enemy counter in Set releases six rings of 18 bullets at fixed call counts. Each
' bullet is placed by Put, which claims only inactive slots. Move then steps every active bullet
' along its angle, retires those leaving the play area and flags a hit on the player, and Draw
' paints each active bullet rotated onto a shared bitmap. Init parks and deactivates every slot,
' and the Val2 group spawns from a point on a circle around the enemy.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '*** 1面 ***
    'V18 雑魚弾幕 108発
    Public Sub PutTeki1_1_V18_108_En_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is set up, so a bullet still in flight is not restarted when its
        ' ring fires again; the call does nothing for a live slot.
        If (ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 0) Then
            ' A position is set only in stages 1 to 7, and only for enemies 0 to 17 or
            ' ch_Teki1_1_MAX. Otherwise the slot keeps its old x and y, which after a reset by
            ' Move are 3830 and 355, so Move retires it on its first step.
            If (m_Back_No >= 1 And m_Back_No <= 7) Then
                If (Kazu0 >= 0 And Kazu0 <= 17) Then
                    ' Ordinary enemies fire from 15 pixels right of and below their stored
                    ' position.
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) +
                                                                     15
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15
                End If
                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' The offsets sum to -267, so the ring starts 267 pixels left of the
                    ' ch_Teki1_1_MAX enemy's x.
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) -
                                                                     167 - 109 + 136 - 9 - 84 -
                                                                     34
                    ' The constants sum to -71, so y is Py - 71 + 3 * (Rt1_2 + Rt1_3). For
                    ' example, with Rt1_2 = 10 and Rt1_3 = 0 the start is Py - 41.
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 +
                                                                     88 - 25 - 67 + 30 - 13 +
                                                                     3 * ch_Teki1_1_Rt1_2(Kazu0) +
                                                                     3 * ch_Teki1_1_Rt1_3(Kazu0) +
                                                                     30
                End If
            End If

            ' Every slot gets the same value of 16 on both axes. Move multiplies dx by the cosine
            ' and dy by the sine of dr, so with equal values the bullet travels 16 pixels along dr
            ' per Move call.
            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) = 16
            End If
            If (Kazu1 >= 0 And Kazu1 <= 17) Then
                ' Each block of 18 slots covers a full circle in 20-degree steps starting at pi,
                ' which points left. Subtracting the block start (0, 18, 36, ...) makes every ring
                ' identical. Example: slot 22 gives 20 * 4 = 80 degrees plus 180, so 260 degrees,
                ' which moves up and slightly left on screen because y grows downward.
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (0))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 18 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (18))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 36 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (36))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 54 And Kazu1 <= 71) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (54))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 72 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (72))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 90 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (90))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            ' drt, acnt, bonbon and bonbon_cnt are cleared and stf is set to 1 for the new bullet;
            ' the Move and Draw routines here do not read them.
            ch_Teki1_1_V18_108_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Setting active to 1 is what makes Move and Draw pick up the slot on their next pass,
            ' and what makes later Put calls skip it.
            ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    Public Sub SetTeki1_1_V18_108_En_Val0_0_0(ByVal Kazu0 As Integer)

        ' This fires in stages 1 to 7, the range that Put and Draw accept.
        If (m_Back_No >= 1 And
            m_Back_No <= 7 And
            ((Kazu0 >= 0 And Kazu0 <= 17) Or
             Kazu0 = ch_Teki1_1_MAX) _
            ) Then

            ' The counter advances once per call for this enemy, so the ring timings below are
            ' counted in calls.
            ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) += 1
            ' At counts 10, 15, 30, 35, 50 and 55 the next block of 18 slots fires. This gives
            ' three pairs of rings five calls apart, with 15 calls between pairs. Each ring uses
            ' its own slots, so all 108 bullets can be in flight at once.
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 10) Then
                For i As Integer = 0 To 18 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 15) Then
                For i As Integer = 18 To 36 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 30) Then
                For i As Integer = 36 To 54 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 35) Then
                For i As Integer = 54 To 72 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 50) Then
                For i As Integer = 72 To 90 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 55) Then
                For i As Integer = 90 To 108 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val0_0_0(Kazu0, i)
                Next
            End If
            ' Both branches wrap the counter to 0 once it reaches 200, so the six-ring volley
            ' repeats every 200 calls. Counting from the start, call 201 brings the counter back
            ' to 1 and call 210 fires the first ring again.
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    Public Sub MoveTeki1_1_V18_108_En_Val0_0_0()

        ' All enemies up to ch_Teki1_1_MAX are advanced whatever the stage, unlike Put and Draw.
        ' Bullets already live therefore keep moving and can still hit when m_Back_No is outside 1
        ' to 7.
        For i As Integer = 0 To ch_Teki1_1_MAX Step +1
            For j As Integer = 0 To 108 - 1 Step +1
                If (ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1) Then

                    ' One step adds speed times the cosine and sine of dr. For dr = pi the bullet
                    ' moves 16 pixels left and 0 vertically.
                    ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) += ch_Teki1_1_V18_108_En_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) += ch_Teki1_1_V18_108_En_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j))

                    ' A bullet counts as gone once it is 60 pixels or more past the left or top
                    ' edge, or reaches x 1340 or y 780. The check comes after the step, so it
                    ' tests the new position.
                    If (ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) <= 0 - 60 Or
                        ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) >= 1340 Or
                        ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) <= 0 - 60 Or
                        ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) >= 780
                        ) Then

                        ' Retired bullets are parked far to the right with zero speed and marked
                        ' inactive, which frees the slot for the next Put.
                        ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_V18_108_En_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 0

                    End If


                    ' The x > 0 test skips bullets left of the screen edge. A bullet parked in
                    ' this same pass at x 3830 still passes it and is tested against the player
                    ' box.
                    If (ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) > 0) Then
                        ' The test runs when the player is active or the flag is not yet set, so
                        ' it is skipped only for an inactive player whose BonBon is already 1.
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The bullet's centre point is tested against a 30 by 40 box from Px +
                            ' 20 to Px + 50 and Py + 30 to Py + 70. A hit only sets
                            ' ch_Jiki1_1_BonBon to 1 and leaves the bullet flying, so later steps
                            ' may set the flag again.
                            If (ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And
                               (ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 50
                               ) Then
                                If (ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And
                                   (ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 70
                                   ) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next


    End Sub

    Public Sub DrawTeki1_1_V18_108_En_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix

        ' Nothing is drawn outside stages 1 to 7, though Move may still advance bullets then.
        If (m_Back_No >= 1 And m_Back_No <= 7) Then

            ' Enemies 0 to 17 use the small sprites chosen below. The ch_Teki1_1_MAX enemy is
            ' drawn separately after them, so its bullets are painted on top.
            For i As Integer = 0 To 18 - 1 Step +1
                For j As Integer = 0 To 108 - 1 Step +1
                    If (ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1) Then

                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        ' The sprite is rotated about the bullet position by CInt((135 + dr) * 180
                        ' / pi) degrees. For dr = pi that is CInt(7914.9) = 7915 degrees, the same
                        ' turn as 355 degrees.
                        myMatrix.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j)))
                        ' A Graphics object is created and disposed for every bullet, so the
                        ' transform set on it applies to this one sprite only.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        ' Enemies 0 to 6 fire the 40 by 22 sprite and enemies 7 to 17 the 38 by 20
                        ' one. Each sprite is centred on x, y by subtracting half its size, and is
                        ' copied from the image's top-left corner at the same size.
                        If (i >= 0 And i <= 6) Then
                            g.DrawImage(PicZak1y_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (40 / 2),
                                                                                 ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (22 / 2)),
                                                                       New Size(40, 22)),
                                                              New Rectangle(New Point(0, 0),
                                                                            New Size(40, 22)),
                                                              GraphicsUnit.Pixel)
                        End If
                        If (i >= 7 And i <= 17) Then
                            g.DrawImage(PicZak2y_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (38 / 2),
                                                                                 ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (20 / 2)),
                                                                       New Size(38, 20)),
                                                              New Rectangle(New Point(0, 0),
                                                                            New Size(38, 20)),
                                                              GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next

            ' This loop covers only index ch_Teki1_1_MAX and draws its bullets with a 40 by 18
            ' sprite, using the same rotation and centring as above.
            For i As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step +1
                For j As Integer = 0 To 108 - 1 Step +1
                    If (ch_Teki1_1_V18_108_En_Val0_0_0_active(i, j) = 1) Then

                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        myMatrix.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_Val0_0_0_dr(i, j)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j), ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        g.DrawImage(PicSt2_Fbs2_4_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val0_0_0_x(i, j) - (40 / 2),
                                                                                     ch_Teki1_1_V18_108_En_Val0_0_0_y(i, j) - (18 / 2)),
                                                                           New Size(40, 18)),
                                                                  New Rectangle(New Point(0, 0),
                                                                                New Size(40, 18)),
                                                                  GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next


        End If

    End Sub

    'V18 雑魚弾幕 108発
    Public Sub InitTeki1_1_V18_108_En_Val1_0_0()
        'Teki
        For i As Integer = 0 To ch_Teki1_1_MAX Step +1
            ' Every slot of every enemy up to ch_Teki1_1_MAX is parked at 3830, 360 with zero
            ' speed and angle and marked inactive, so Put can claim any slot.
            For j As Integer = 0 To 108 - 1 Step +1
                ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_Val1_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val1_0_0_active(i, j) = 0
            Next
            ' The per-enemy fire counter restarts, so the next Set call begins a fresh 200-call
            ' cycle with its first ring on the 10th call.
            ch_Teki1_1_V18_108_En_Val1_0_0_cnt(i) = 0
        Next
    End Sub
    Public Sub PutTeki1_1_V18_108_En_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' As in the Val0 version, a live slot is left untouched.
        If (ch_Teki1_1_V18_108_En_Val1_0_0_active(Kazu0, Kazu1) = 0) Then


            If (m_Back_No >= 1 And m_Back_No <= 7) Then

                ' Only ch_Teki1_1_MAX gets a start position here; any other index keeps the slot's
                ' previous coordinates.
                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' The offsets sum to -258, nine pixels right of the Val0 ring's start at -267.
                    ch_Teki1_1_V18_108_En_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) -
                                                                     167 - 109 + 136 - 9 - 84 -
                                                                     34 +
                                                                     114 - 105
                    ' The constants sum to -153, so y is Py - 153 + 3 * (Rt1_2 + Rt1_3). That is
                    ' 82 pixels above the Val0 start for the same rotation values.
                    ch_Teki1_1_V18_108_En_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 +
                                                                     88 - 25 - 67 + 30 - 13 -
                                                                     39 - 63 +
                                                                     3 * ch_Teki1_1_Rt1_2(Kazu0) +
                                                                     3 * ch_Teki1_1_Rt1_3(Kazu0) +
                                                                     50
                End If

            End If

            ' Speed and the six 18-direction rings are set exactly as in the Val0 Put, so both
            ' patterns spread the same angles from different origins.
            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val1_0_0_dy(Kazu0, Kazu1) = 16
            End If
            If (Kazu1 >= 0 And Kazu1 <= 17) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (0))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 18 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (18))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 36 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (36))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 54 And Kazu1 <= 71) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (54))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 72 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (72))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 90 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val1_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (90))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            ch_Teki1_1_V18_108_En_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub
    ''' <summary>
    ''' Uses the same 200-call timing as the Val0_0_0 version, but only for enemy index
    ''' ch_Teki1_1_MAX and only when m_Back_No is 1 to 7.
    ''' </summary>
    Public Sub SetTeki1_1_V18_108_En_Val1_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No >= 1 And
            m_Back_No <= 7 And
            Kazu0 = ch_Teki1_1_MAX
           ) Then


            ' This counter is separate from the Val0 counter, so the two patterns fire in step
            ' only if their counters are reset and advanced together.
            ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) += 1
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 10) Then
                For i As Integer = 0 To 18 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 15) Then
                For i As Integer = 18 To 36 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 30) Then
                For i As Integer = 36 To 54 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 35) Then
                For i As Integer = 54 To 72 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 50) Then
                For i As Integer = 72 To 90 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 55) Then
                For i As Integer = 90 To 108 - 1 Step +1
                    PutTeki1_1_V18_108_En_Val1_0_0(Kazu0, i)
                Next
            End If
            If (Kazu0 = 54 Or Kazu0 = 55) Then
                If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 0
                End If
            Else
                If (ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_V18_108_En_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    Public Sub MoveTeki1_1_V18_108_En_Val1_0_0()

        For i As Integer = 0 To ch_Teki1_1_MAX Step +1
            For j As Integer = 0 To 108 - 1 Step +1
                If (ch_Teki1_1_V18_108_En_Val1_0_0_active(i, j) = 1) Then

                    ' Stepping, retirement at the same bounds and the player hit test follow the
                    ' Val0 Move exactly, but on this pattern's own arrays.
                    ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) += ch_Teki1_1_V18_108_En_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V18_108_En_Val1_0_0_dr(i, j))
                    ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) += ch_Teki1_1_V18_108_En_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V18_108_En_Val1_0_0_dr(i, j))

                    If (ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) <= 0 - 60 Or
                        ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) >= 1340 Or
                        ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) <= 0 - 60 Or
                        ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) >= 780
                        ) Then

                        ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) = 3830
                        ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_V18_108_En_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_V18_108_En_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_V18_108_En_Val1_0_0_active(i, j) = 0

                    End If


                    ' A hit sets the same shared ch_Jiki1_1_BonBon flag that the Val0 bullets set,
                    ' so either pattern can trigger it.
                    If (ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) > 0) Then
                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 20) And
                               (ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 50
                               ) Then
                                If (ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 30) And
                                   (ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 70
                                   ) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
            Next
        Next


    End Sub

    Public Sub DrawTeki1_1_V18_108_En_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix

        If (m_Back_No >= 1 And m_Back_No <= 7) Then

            ' Only the ch_Teki1_1_MAX enemy's bullets are painted, the one index Set fires for
            ' here. The sprite is 40 by 20, centred on x, y.
            For i As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step +1
                For j As Integer = 0 To 108 - 1 Step +1
                    If (ch_Teki1_1_V18_108_En_Val1_0_0_active(i, j) = 1) Then


                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the same as in the Val0 Draw: CInt((135 + dr) * 180 /
                        ' pi) degrees about the bullet's position.
                        myMatrix.RotateAt(CInt((135 + ch_Teki1_1_V18_108_En_Val1_0_0_dr(i, j)) * 180 / Math.PI), New Point(ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j), ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j)))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix

                        g.DrawImage(PicSt2_Fbs2_6_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V18_108_En_Val1_0_0_x(i, j) - (40 / 2),
                                                                                 ch_Teki1_1_V18_108_En_Val1_0_0_y(i, j) - (20 / 2)),
                                                                       New Size(40, 20)),
                                                                   New Rectangle(New Point(0, 0),
                                                                                 New Size(40, 20)),
                                                                   GraphicsUnit.Pixel)
                        g.Dispose()
                        myMatrix.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    'V18 雑魚弾幕 108発
    Public Sub InitTeki1_1_V18_108_En_Val2_0_0()
        'Teki
        For i As Integer = 0 To ch_Teki1_1_MAX Step +1
            For j As Integer = 0 To 108 - 1 Step +1
                ' Slots are parked at 3830, 360 with zero speed and marked inactive, and each
                ' enemy's counter is zeroed below.
                ch_Teki1_1_V18_108_En_Val2_0_0_x(i, j) = 3830
                ch_Teki1_1_V18_108_En_Val2_0_0_y(i, j) = 360
                ch_Teki1_1_V18_108_En_Val2_0_0_dx(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_dy(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_drt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_acnt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_stf(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_bonbon(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_bonbon_cnt(i, j) = 0
                ch_Teki1_1_V18_108_En_Val2_0_0_active(i, j) = 0
            Next
            ch_Teki1_1_V18_108_En_Val2_0_0_cnt(i) = 0
        Next
    End Sub
    Public Sub PutTeki1_1_V18_108_En_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only an inactive slot is claimed, as in the other Put routines.
        If (ch_Teki1_1_V18_108_En_Val2_0_0_active(Kazu0, Kazu1) = 0) Then


            If (m_Back_No >= 1 And m_Back_No <= 7) Then

                ' As in Val1, only ch_Teki1_1_MAX gets a computed start; other indices keep their
                ' previous position.
                If (Kazu0 = ch_Teki1_1_MAX) Then
                    ' The constants sum to -67, so the start lies on a circle of radius 520
                    ' centred at Px - 67, at an angle of 180 degrees plus half of Rtk1_2 degrees.
                    ' Example: Rtk1_2 = 0 gives x = Px - 587, and Rtk1_2 = 180 gives 270 degrees,
                    ' so x = Px - 67.
                    ch_Teki1_1_V18_108_En_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) -
                                                                     167 - 109 + 136 - 447 + 520 +
                                                                     520 * Math.Cos(Math.PI + 0.5 *
                                                                         ch_Teki1_1_Rtk1_2(Kazu0) *
                                                                         Math.PI / 180)
                    ' The constants sum to +24, so the circle's centre is at Py + 24. With Rtk1_2
                    ' = 0 the start is y = Py + 24; with Rtk1_2 = 180 it is Py - 496, the top of
                    ' the circle.
                    ch_Teki1_1_V18_108_En_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 +
                                                                     88 - 25 + 25 + 50 +
                                                                     520 * Math.Sin(Math.PI + 0.5 *
                                                                         ch_Teki1_1_Rtk1_2(Kazu0) *
                                                                         Math.PI / 180)
                End If

            End If

            ' Speed 16 and the six 20-degree rings starting at pi match the Val0 and Val1 Put, so
            ' only the launch point differs.
            If (Kazu1 >= 0 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_V18_108_En_Val2_0_0_dy(Kazu0, Kazu1) = 16
            End If
            If (Kazu1 >= 0 And Kazu1 <= 17) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (0))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 18 And Kazu1 <= 35) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (18))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 36 And Kazu1 <= 53) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (36))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 54 And Kazu1 <= 71) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (54))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 72 And Kazu1 <= 89) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (72))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            If (Kazu1 >= 90 And Kazu1 <= 107) Then
                ch_Teki1_1_V18_108_En_Val2_0_0_dr(Kazu0, Kazu1) = (20 * ((Kazu1) - (90))) *
                                                                  System.Math.PI / 180 +
                                                                  System.Math.PI
            End If
            ch_Teki1_1_V18_108_En_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V18_108_En_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V18_108_En_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ' Once active is 1, later Put calls for this slot do nothing until the flag is cleared
            ' again.
            ch_Teki1_1_V18_108_En_Val2_0_0_active(Kazu0, Kazu1) = 1

        End If
    End Sub

End Class
