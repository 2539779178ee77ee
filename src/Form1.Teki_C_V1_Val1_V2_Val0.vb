' Keeps several groups of moving objects in parallel two-dimensional arrays indexed by a row
' (Kazu0 or ie0) and a slot, one set per group for position, speed, heading, timers and an active
' flag. For each group, Init parks every slot inactive at (3830, 355). A Set method called per row
' advances that row's counter and calls Put for slots whose turn has come. Move steps each active
' slot along its heading, retires it past the screen margins and tests it against
' ch_Jiki1_1_Px/Py. Draw paints the active slots rotated onto a bitmap. Spawn positions, steering,
' scheduling and drawing depend on m_Back_No being 1–7, while the movement step itself does not.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws each active slot of the C_V1_Val0_0_0 group, choosing the image by row: rows 0–6,
    ''' 7–17, 18, 24 and ch_Teki1_1_MAX each have their own image, and other rows are not drawn.
    ''' </summary>
    Public Sub DrawTeki1_1_C_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Graph1 As Graphics
        Dim Mat1 As System.Drawing.Drawing2D.Matrix

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For ie0 As Integer = 0 To 18
                For ie1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                    If ch_Teki1_1_C_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Mat1 = New System.Drawing.Drawing2D.Matrix
                        ' dr is in radians; it is converted to degrees, offset by 180 and rounded
                        ' by CInt, so dr = π gives 360 degrees (sprite unrotated) and dr = π + 0.1
                        ' gives 186 degrees. Rotating about the slot's own (x, y) pivots the
                        ' sprite on its centre.
                        Mat1.RotateAt(CInt(180 + (ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1)))
                        ' A fresh Graphics per slot keeps one slot's transform from carrying over
                        ' to the next; it and the matrix are disposed once the slot is drawn.
                        Graph1 = Graphics.FromImage(CanvasWork)
                        Graph1.Transform = Mat1
                        If ie0 >= 0 And ie0 <= 6 Then
                            ' The 40x18 image has its top-left at (x−20, y−9), so (x, y) is its
                            ' centre; the other images are offset by half their size the same way.
                            Graph1.DrawImage(PicZak1y_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) - 20, ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) - 9), New Size(40, 18)), New Rectangle(New Point(0, 0), New Size(40, 18)), GraphicsUnit.Pixel)
                        End If
                        If ie0 >= 7 And ie0 <= 17 Then
                            Graph1.DrawImage(PicZak2y_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) - 22, ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) - 12), New Size(44, 24)), New Rectangle(New Point(0, 0), New Size(44, 24)), GraphicsUnit.Pixel)
                        End If
                        If ie0 = 18 Then
                            Graph1.DrawImage(PicSt2_Sfs0_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) - 25, ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) - 10), New Size(50, 20)), New Rectangle(New Point(0, 0), New Size(50, 20)), GraphicsUnit.Pixel)
                        End If
                        Graph1.Dispose()
                        Mat1.Dispose()
                    End If
                Next
            Next
            ' Row 24 alone is drawn by its own loop and image.
            For ie0 As Integer = 24 To 24
                For ie1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                    If ch_Teki1_1_C_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Mat1 = New System.Drawing.Drawing2D.Matrix
                        Mat1.RotateAt(CInt(180 + (ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1)))
                        Graph1 = Graphics.FromImage(CanvasWork)
                        Graph1.Transform = Mat1
                        Graph1.DrawImage(PicSt2_Sfs1_9_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) - 22, ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) - 12), New Size(44, 24)), New Rectangle(New Point(0, 0), New Size(44, 24)), GraphicsUnit.Pixel)
                        Graph1.Dispose()
                        Mat1.Dispose()
                    End If
                Next
            Next

            ' The last row index, ch_Teki1_1_MAX, is drawn with its own image.
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                    If ch_Teki1_1_C_V1_Val0_0_0_active(ie0, ie1) = 1 Then
                        Mat1 = New System.Drawing.Drawing2D.Matrix
                        Mat1.RotateAt(CInt(180 + (ch_Teki1_1_C_V1_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1), ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1)))
                        Graph1 = Graphics.FromImage(CanvasWork)
                        Graph1.Transform = Mat1
                        Graph1.DrawImage(PicSt2_Fbs2_4_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_C_V1_Val0_0_0_y(ie0, ie1) - 22), New Size(ch_Teki1_1_MAX, 44)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 44)), GraphicsUnit.Pixel)
                        Graph1.Dispose()
                        Mat1.Dispose()
                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Resets every row and slot of the C_V1_Val1_0_0 group: slots go inactive at the parking point
    ''' (3830, 355) with zero speed and heading, and each row's spawn counter returns to 0. Put only
    ''' acts on inactive slots, so this must run before Set and Move.
    ''' </summary>
    Public Sub InitTeki1_1_C_V1_Val1_0_0()

        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_C_V1_Val1_0_0_MAX

                ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_C_V1_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_C_V1_Val1_0_0_active(ie0, ie1) = 0

            Next
            ch_Teki1_1_C_V1_Val1_0_0_cnt(ie0) = 0
        Next

    End Sub
    ''' <summary>
    ''' Activates slot Kazu1 of row Kazu0 only if it is inactive, so a repeated call for a busy slot
    ''' leaves the object in flight alone. Position, speed and heading are set only for row 18 slots
    ''' 0–19 while m_Back_No is 1–7; other rows keep their last x, y, dx and dy (after Init, the
    ''' parking point with zero speed).
    ''' </summary>
    Public Sub PutTeki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 18 Then
                    ' The spawn point is offset from the row's anchor: x = Px − 124 and y = Py −
                    ' 55, so an anchor of (900, 300) gives (776, 245).
                    ch_Teki1_1_C_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49
                    ch_Teki1_1_C_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 17
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' With dr = π, Move turns this into about 9 pixels left per frame and
                        ' almost no vertical motion, since cos π = −1 and sin π ≈ 0.
                        ch_Teki1_1_C_V1_Val1_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val1_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI
                    End If
                End If
            End If
            ' Clearing drt restarts the steering timeline that Move reads.
            ch_Teki1_1_C_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val1_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Places slot i when the row counter equals 4·i (i + 3·i), so slot 3 is placed at count 12.
    ''' </summary>
    Public Sub SetPtn1Teki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = i + 3 * i Then
            PutTeki1_1_C_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Places slot i when the row counter equals 5·i.
    ''' </summary>
    Public Sub SetPtn5Teki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = i * 5 Then
            PutTeki1_1_C_V1_Val1_0_0(Kazu0, i)
        End If

    End Sub
    ''' <summary>
    ''' Called once per frame for a row. The counter is raised before the checks, so they see counts
    ''' 1 to 95. For row 18, slots 1–19 are placed at counts 5, 10, …, 95, one every five calls. A
    ''' count of 0 never reaches the checks, so slot 0 is not placed by this schedule.
    ''' </summary>
    Public Sub SetTeki1_1_C_V1_Val1_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) += 1

            If Kazu0 = 18 Then

                For ib1 As Integer = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val1_0_0(Kazu0, ib1)
                Next
                ' The reset comes after the loop, so slot 19 (count 95) is still placed before the
                ' 95-call cycle restarts.
                If ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Advances every active slot one frame. Row 18 slots 0–19 are steered by drt, then every
    ''' active slot moves by (dx·cos dr, dy·sin dr), slots past the margins are retired, and each
    ''' slot is tested against the ch_Jiki1_1 position.
    ''' </summary>
    Public Sub MoveTeki1_1_C_V1_Val1_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_C_V1_Val1_0_0_MAX

                If ch_Teki1_1_C_V1_Val1_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 18 Then
                            ' drt counts frames since Put set it to 0, so the first frame after
                            ' placement reads 1.
                            ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Frames 1–3 hold the heading at π. Frames 4–31 each add 1.2
                                ' degrees (π/180·2·0.6 radians), so the four bands act as one: 28
                                ' frames turn the heading by 33.6 degrees.
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 3 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) = Math.PI
                                End If
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 10 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += 1.0# * Math.PI / 180 * 2 * 0.6
                                End If
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 11 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 17 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += 1.0# * Math.PI / 180 * 2 * 0.6
                                End If
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 18 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 24 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += 1.0# * Math.PI / 180 * 2 * 0.6
                                End If
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 25 And ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) <= 31 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) += 1.0# * Math.PI / 180 * 2 * 0.6
                                End If
                                ' At 32, drt drops back to 3 with no turn that frame, and the next
                                ' frame reads 4. The slot keeps turning 1.2 degrees on 28 of every
                                ' 29 frames instead of returning to the straight phase.
                                If ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) >= 32 Then
                                    ch_Teki1_1_C_V1_Val1_0_0_drt(ie0, ie1) = 3
                                End If
                            End If
                        End If

                    End If

                    ' Screen y grows downward, so a positive sin dr moves the slot down; dx and dy
                    ' scale the cosine and sine separately.
                    ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) += ch_Teki1_1_C_V1_Val1_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1))
                    ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) += ch_Teki1_1_C_V1_Val1_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1))

                    ' Going 130 pixels beyond the horizontal bounds (0 and B1280) or 60 beyond the
                    ' vertical ones (0 and B720) parks the slot at (3830, 355) and frees it for
                    ' Put.
                    If ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) <= -130 Or ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) >= _
                        B1280 + 130 Or ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) <= -60 Or ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) >= B720 + 60 Then

                        ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_C_V1_Val1_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_C_V1_Val1_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_C_V1_Val1_0_0_active(ie0, ie1) = 0

                    End If

                    ' The hit test checks only the slot's (x, y) point against the box from
                    ' (Px+20, Py+30) to (Px+50, Py+70) around ch_Jiki1_1_Px/Py. A hit sets
                    ' ch_Jiki1_1_BonBon to 1 and leaves the slot active.
                    If ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            If ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 70 Then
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
    ''' Only row 18 is drawn for this group; each active slot uses a 48x20 image centred on (x, y)
    ''' with the same 180-degree-offset rotation as the Val0 drawing.
    ''' </summary>
    Public Sub DrawTeki1_1_C_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim Graph1 As Graphics
        Dim Mat1 As System.Drawing.Drawing2D.Matrix

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For ie0 As Integer = 18 To 18
                For ie1 As Integer = 0 To ch_Teki1_1_C_V1_Val1_0_0_MAX

                    If ch_Teki1_1_C_V1_Val1_0_0_active(ie0, ie1) = 1 Then
                        Mat1 = New System.Drawing.Drawing2D.Matrix
                        Mat1.RotateAt(CInt(180 + (ch_Teki1_1_C_V1_Val1_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1), ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1)))
                        Graph1 = Graphics.FromImage(CanvasWork)
                        Graph1.Transform = Mat1

                        If ie0 = 18 Then
                            Graph1.DrawImage(PicSt2_Sfs0_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_C_V1_Val1_0_0_x(ie0, ie1) - 24, ch_Teki1_1_C_V1_Val1_0_0_y(ie0, ie1) - 10), New Size(48, 20)), New Rectangle(New Point(0, 0), New Size(48, 20)), GraphicsUnit.Pixel)
                        End If
                        Graph1.Dispose()
                        Mat1.Dispose()

                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Applies the same parking reset as the other Init methods, to the V2_Val0_0_0 arrays and
    ''' per-row counters.
    ''' </summary>
    Public Sub InitTeki1_1_V2_Val0_0_0()

        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V2_Val0_0_0_MAX

                ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V2_Val0_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val0_0_0_active(ie0, ie1) = 0

            Next
            ch_Teki1_1_V2_Val0_0_0_cnt(ie0) = 0
        Next

    End Sub
    ''' <summary>
    ''' Only row 33 gets a spawn position and motion: x = Px − 169, y = Py + 215, speed 15 on both
    ''' axes and heading π. Other rows are activated without touching x, y, dx or dy.
    ''' </summary>
    Public Sub PutTeki1_1_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_active(Kazu0, Kazu1) = 0 Then

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = 33 Then
                    ch_Teki1_1_V2_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 + 36
                    ch_Teki1_1_V2_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 4 + 194
                    ch_Teki1_1_V2_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_V2_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                End If
            End If
            ch_Teki1_1_V2_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V2_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V2_Val0_0_0_active(Kazu0, Kazu1) = 1

        End If

    End Sub
    ''' <summary>
    ''' Places slot ie1 alone when the row counter reaches 5 + 5·ie1, so slot 0 is placed at 5 and
    ''' slot 19 at 100.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V2_Val0_0_0(Kazu0, ie1)
        End If

    End Sub
    ''' <summary>
    ''' Uses the same timing but places slot ie1 and slot 20 + ie1 together; Move steers the two
    ''' halves from different starting headings.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V2_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V2_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V2_Val0_0_0(Kazu0, 20 + ie1)
        End If

    End Sub
    ''' <summary>
    ''' For row 33, the counter runs from 1 to 200. Pairs are placed at counts 5, 10, …, 100,
    ''' nothing is placed from 101 to 199, and the counter resets at 200. A pair whose slots are
    ''' still active when their count comes round is skipped, because Put ignores active slots.
    ''' </summary>
    Public Sub SetTeki1_1_V2_Val0_0_0(ByVal Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            If Kazu0 = 33 Then

                ch_Teki1_1_V2_Val0_0_0_cnt(Kazu0) += 1

                For ib1 As Integer = 0 To 19
                    Set_Put3_Teki1_1_V2_Val0_0_0(Kazu0, ib1)
                Next
                If ch_Teki1_1_V2_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V2_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

    End Sub
    ''' <summary>
    ''' Holds the heading at Suuji1 degrees for drt 1–300. At 301 it sets drt to 0, so the caller's
    ''' next increment restarts the pattern at 1.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V2_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Sets the heading to Suuji1 degrees for drt 1–3, adds Suuji2 degrees each frame for drt
    ''' 4–300, and restarts at 301. With (172, −1), the heading goes 171, 170, … and reaches −125
    ''' degrees at drt 300, then snaps back to 172 when drt returns to 1.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V2_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Works in three phases: Suuji1 is fixed for drt 1–3, Suuji2 is added from drt 4 up to
    ''' ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and Suuji3 is added for drt 24–400. Where the last two ranges
    ''' overlap, both increments apply in the same frame. The pattern restarts at 401.
    ''' </summary>
    Public Sub MovePtnTeki1_1_V2_Val0_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)

        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= 3 Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) <= 400 Then
            ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) += Suuji3 * Math.PI / 180
        End If
        If ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) >= 401 Then
            ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) = 0
        End If

    End Sub
    ''' <summary>
    ''' Runs the same move, retire and hit-test sequence as the C_V1 group, steering only row 33
    ''' through the n56 pattern.
    ''' </summary>
    Public Sub MoveTeki1_1_V2_Val0_0_0()

        Dim ie0 As Integer
        Dim ie1 As Integer

        For ie0 = 0 To ch_Teki1_1_MAX
            For ie1 = 0 To ch_Teki1_1_V2_Val0_0_0_MAX
                If ch_Teki1_1_V2_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If ie0 = 33 Then
                            ' drt is raised before the pattern call, so the pattern sees 1 on the
                            ' first frame after Put.
                            ch_Teki1_1_V2_Val0_0_0_drt(ie0, ie1) += 1

                            If ie1 >= 0 And ie1 <= 19 Then
                                ' Slots 0–19 start at 172 degrees and slots 20–39 at 164, both
                                ' turning −1 degree per frame, so each pair placed together stays
                                ' 8 degrees apart. At 15 pixels per frame, a heading of 172
                                ' degrees moves about −14.9 in x and +2.1 in y.
                                MovePtnTeki1_1_V2_Val0_0_0_n56(ie0, ie1, 172, -1)
                            End If

                            If ie1 >= 20 And ie1 <= 39 Then
                                MovePtnTeki1_1_V2_Val0_0_0_n56(ie0, ie1, 164, -1)
                            End If
                        End If

                    End If

                    ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V2_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1))
                    ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V2_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1))

                    ' The vertical margin here is 600 pixels against 60 for the C_V1 group, so
                    ' these slots can travel far above or below the screen before being retired;
                    ' the horizontal margin is 60.
                    If ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) <= -60 Or ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) >= _
                        B1280 + 60 Or ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) <= -600 Or ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) >= B720 + 600 Then

                        ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V2_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V2_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V2_Val0_0_0_active(ie0, ie1) = 0

                    End If

                    If ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then

                            ' This group's hit box spans Px+30 to Px+70 and Py+20 to Py+40.
                            If ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws row 33 only, with a 58x22 image centred on (x, y) and the same 180-degree-offset
    ''' rotation.
    ''' </summary>
    Public Sub DrawTeki1_1_V2_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim Graph1 As Graphics
        Dim Mat1 As System.Drawing.Drawing2D.Matrix

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            For ie0 As Integer = 33 To 33
                For ie1 As Integer = 0 To ch_Teki1_1_V2_Val0_0_0_MAX

                    If ch_Teki1_1_V2_Val0_0_0_active(ie0, ie1) = 1 Then
                        Mat1 = New System.Drawing.Drawing2D.Matrix
                        Mat1.RotateAt(CInt(180 + (ch_Teki1_1_V2_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1)))
                        Graph1 = Graphics.FromImage(CanvasWork)
                        Graph1.Transform = Mat1

                        If ie0 = 33 Then
                            Graph1.DrawImage(PicSt2_Sfs2_3_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V2_Val0_0_0_x(ie0, ie1) - 29, ch_Teki1_1_V2_Val0_0_0_y(ie0, ie1) - 11), New Size(58, 22)), New Rectangle(New Point(0, 0), New Size(58, 22)), GraphicsUnit.Pixel)
                        End If
                        Graph1.Dispose()
                        Mat1.Dispose()

                    End If
                Next
            Next

        End If

    End Sub
    ''' <summary>
    ''' Parks every slot of the V2_Val1_0_0 group inactive at (3830, 355) with cleared motion and
    ''' timers, and zeroes each row's counter.
    ''' </summary>
    Public Sub InitTeki1_1_V2_Val1_0_0()

        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To ch_Teki1_1_V2_Val1_0_0_MAX

                ch_Teki1_1_V2_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V2_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V2_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V2_Val1_0_0_active(ie0, ie1) = 0

            Next
            ch_Teki1_1_V2_Val1_0_0_cnt(ie0) = 0
        Next

    End Sub

End Class
