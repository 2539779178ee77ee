' Runs the rotating shot pools of one enemy group and draws them on a shared bitmap. Each pool is
' a set of parallel two-dimensional arrays, indexed by emitter row and slot. For each pool, Init
' parks every slot and clears the counters. Set ticks a per-row counter, and Set_Put1 fires slots
' on fixed counts. Put fills a free slot from the emitter's position and Rt1 fields, Move steers,
' advances, retires and hit-tests live slots, and Draw renders them. Set, Draw and the pose and
' steering code act only while m_Back_No is 1 to 7, and only emitter row 18 gets a computed pose
' and turning path.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders every live slot of the Val0_0_0 pool for emitter rows 3–6, 12–19, 24, 25 and 27,
    ''' each row group with its own sprite; other rows are not drawn here. Each shot's Graphics
    ''' transform turns the canvas about the shot's point, so a sprite placed with its centre on
    ''' that point appears rotated in place.
    ''' </summary>
    Public Sub DrawTeki1_1_Bw_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)
        ' Outside backgrounds 1 to 7 nothing is drawn, even for live slots.
        If 1 <= m_Back_No And m_Back_No <= 7 Then

            For Kazu0 As Integer = 3 To 6 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        ' dr is in radians; it is converted to degrees and offset by 180, so the
                        ' sprite is turned half a turn from the heading. CType to Integer rounds
                        ' to a whole degree, e.g. dr = 0.5 gives 180 + 28.65 = 208.65, drawn at
                        ' 209. The pivot is the shot position, also rounded.
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' The 36×20 destination box is centred on the shot at (x − 18, y − 10) and
                        ' copies the source's top-left 36×20 pixels, so no scaling occurs.
                        g.DrawImage(PicZak1y_Val04.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 18, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10, Integer)), _
                        New Size(36, 20)), New Rectangle(New Point(0, 0), New Size(36, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            For Kazu0 As Integer = 12 To 17 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' Rows 12–17 use a 42×22 sprite, centred by the −21 and −11 offsets.
                        g.DrawImage(PicZak2y_Val04.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 21, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 11, Integer)), _
                        New Size(42, 22)), New Rectangle(New Point(0, 0), New Size(42, 22)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            For Kazu0 As Integer = 18 To 18 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' Row 18 uses the same 54×20 sprite and centring as the Val1_0_0 draw.
                        g.DrawImage(PicSt2_Sfs0_8_Val00.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 27, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10, Integer)), _
                        New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            For Kazu0 As Integer = 19 To 19 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' Row 19 keeps the 54×20 box and offsets but uses a different sprite.
                        g.DrawImage(PicSt2_Sfs0_0_Op0_0_Val02.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 27, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10, Integer)), _
                        New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next

            ' Rows 24 and 25 share one loop, and the If on each DrawImage picks the sprite, so
            ' exactly one draw runs per slot.
            For Kazu0 As Integer = 24 To 25 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' Row 24 draws a 60×28 box centred at (x − 30, y − 14).
                        If Kazu0 = 24 Then g.DrawImage(PicSt2_Sfs1_11_Val00.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 30, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 14, Integer)), _
                        New Size(60, 28)), New Rectangle(New Point(0, 0), New Size(60, 28)), GraphicsUnit.Pixel)

                        ' Row 25 places the top-left at (x − 28, y − 12), with box width
                        ' ch_Teki1_1_MAX and height 24 for both source and destination.
                        If Kazu0 = 25 Then g.DrawImage(PicSt2_Sfs1_0_Op0_0_Val01.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 28, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 12, Integer)), _
                        New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                Next
            Next

            ' Row 27 reuses row 25's sprite and box; the Kazu0 = 27 test below always holds inside
            ' this loop.
            For Kazu0 As Integer = 27 To 27 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        If Kazu0 = 27 Then g.DrawImage(PicSt2_Sfs1_0_Op0_0_Val01.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 28, Integer), CType(ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 12, Integer)), _
                        New Size(ch_Teki1_1_MAX, 24)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()

                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Parks every slot of the Val1_0_0 pool at (3830, 355), zeroes motion, timers and flags, and
    ''' marks each slot free. It then clears each row's fire counter. The park point lies past
    ''' Move's x ≥ 1340 retire bound, so a parked slot that is activated without a pose is retired
    ''' on its first move.
    ''' </summary>
    Public Sub InitTeki1_1_Bw_U_V1_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX Step 1
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX Step 1
                ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
            Next
            ' The counter is per emitter row, not per slot; Set compares it with each slot's spawn
            ' count.
            ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Fills slot (Kazu0, Kazu1) only if it is free, so a live shot is never respawned mid-flight.
    ''' </summary>
    Public Sub PutTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0 Then

            If 1 <= m_Back_No And m_Back_No <= 7 Then
                ' Only row 18 gets a pose. For other rows, or outside backgrounds 1–7, the slot is
                ' still activated below but keeps its parked position and zero speed, so the next
                ' Move retires it.
                If Kazu0 = 18 Then
                    ' The spawn point lies on a circle of radius 250 around (Px − 75, Py − 53),
                    ' since the constants reduce to those offsets. The angle is 2·(−Rt1_2 + Rt1_3
                    ' − Rt1_4 + Rt1_5 − Rt1_6) degrees. For example, Rt1_2 = 10, Rt1_3 = 20 and
                    ' the rest 0 give 20°, so x ≈ Px + 159.9 and y ≈ Py + 32.5.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49 + 49 + 250 * Math.Cos((-2 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 9 + 10 + 250 * Math.Sin((-2 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180)
                    ' These are speeds of 12 pixels per move, not components; Move splits them by
                    ' cos and sin of dr.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 12
                    ' The initial heading equals the spawn angle in radians, so the shot first
                    ' moves outward along the radius.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = (-2 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180
                End If
            End If

            ' Zeroing drt restarts the steering timeline, so the next Move lands in the 1–3
            ' tracking phase.
            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot ie1 when the row's counter equals 5 + 5·ie1: slot 0 at count 5, slot 7 at 40 and
    ''' slot 19 at 100. ie1 is both the slot index and its place in the schedule.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_Bw_U_V1_Val1_0_0(Kazu0, ie1)
    End Sub

    ''' <summary>
    ''' Meant to be called once per tick per row. It bumps row 18's counter, lets slots 0–19 check
    ''' their spawn counts, then wraps the counter. A 200-call cycle fires 20 shots, one every 5
    ''' counts from 5 to 100, then stays quiet for counts 101–200.
    ''' </summary>
    Public Sub SetTeki1_1_Bw_U_V1_Val1_0_0(ByVal Kazu0 As Integer)
        If 1 <= m_Back_No And m_Back_No <= 7 Then
            If Kazu0 = 18 Then
                ' The increment comes before the checks, so the first call after Init tests count
                ' 1 and slot 0 fires on the fifth call.
                ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) += 1

                For Kazu1 As Integer = 0 To 19 Step 1
                    Set_Put1_Teki1_1_Bw_U_V1_Val1_0_0(Kazu0, Kazu1)
                Next

                ' The reset comes after the checks, so count 200 is still tested (no slot matches
                ' it) and the next call starts again at 1.
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Advances every live slot of all rows. Only row 18 on backgrounds 1–7 is steered; other live
    ''' slots move straight along their stored dr. After moving, a slot is retired if out of bounds
    ''' and then tested against the player.
    ''' </summary>
    Public Sub MoveTeki1_1_Bw_U_V1_Val1_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX Step 1
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX Step 1
                If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then

                    If 1 <= m_Back_No And m_Back_No <= 7 Then
                        If Kazu0 = 18 Then
                            ' drt counts moves since spawn and selects one of three steering
                            ' phases below.
                            ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) += 1

                            ' For ticks 1–3 the heading is recomputed from the current Rt1 fields,
                            ' so it follows any change in them since spawn.
                            If 1 <= ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) = (-2 * ch_Teki1_1_Rt1_2(Kazu0) + 2 * ch_Teki1_1_Rt1_3(Kazu0) - 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) - 2 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180
                            End If

                            ' Ticks 4–21 turn 10° each, 180° in all; a heading of 20° ends at
                            ' −160° after tick 21.
                            If 4 <= ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 21 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) -= +10 * Math.PI / 180
                            End If

                            ' Ticks 22–400 turn slowly at 0.5° each, 189.5° over those 379 ticks.
                            If 22 <= ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) And ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) -= +0.5 * Math.PI / 180
                            End If

                            ' At 401 drt returns to 0, so the next move is tick 1 and the heading
                            ' snaps back to the Rt1-based angle, restarting the cycle.
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If

                    ' The update uses the heading just set; with dr = 20° and speed 12, the shot
                    ' moves about 11.28 in x and 4.10 in y per tick.
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) * System.Math.Cos(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1))
                    ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) * System.Math.Sin(ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1))

                    ' The retire box is larger than the drawn area (x −60 to 1340, y −600 to
                    ' 1320). Leaving it parks the slot and frees it for Put, and the parked slot
                    ' still reaches the hit test below in this same pass.
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 0
                    End If

                    ' The hit test runs only for x > 0. It checks the shot's point against a box
                    ' of Px + 30 to Px + 70 and Py + 20 to Py + 40. A hit only sets
                    ' ch_Jiki1_1_BonBon to 1 and leaves the shot alive.
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) > 0 Then
                        ' With Or, the test runs if the player is active or BonBon is still 0.
                        ' Once BonBon is 1 and the player is inactive, hits are ignored.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Renders only row 18 of the Val1_0_0 pool. It uses the same rotation and 54×20 sprite as row
    ''' 18 of Val0_0_0, so live slots of other rows are moved but not drawn here.
    ''' </summary>
    Public Sub DrawTeki1_1_Bw_U_V1_Val1_0_0(ByVal CanvasWork As Bitmap)
        If 1 <= m_Back_No And m_Back_No <= 7 Then
            For Kazu0 As Integer = 18 To 18 Step 1
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX Step 1
                    If ch_Teki1_1_Bw_U_V1_Val1_0_0_active(Kazu0, Kazu1) = 1 Then
                        'Graphics オブジェクトを作成する  
                        Dim g As Graphics

                        '行列を作成する
                        Dim mtx As New System.Drawing.Drawing2D.Matrix()
                        ' The rotation is the heading plus 180° rounded to whole degrees, turned
                        ' about the rounded shot position.
                        mtx.RotateAt(CType(180 + ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI, Integer), New Point(CType(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1), Integer), CType(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1), Integer)))
                        'ImageオブジェクトのGraphicsオブジェクトを作成する
                        g = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx

                        ' The 54×20 box is centred on the shot at (x − 27, y − 10), copied
                        ' unscaled from the sprite's top-left.
                        g.DrawImage(PicSt2_Sfs0_8_Val00.Image, _
                        New Rectangle(New Point(CType(ch_Teki1_1_Bw_U_V1_Val1_0_0_x(Kazu0, Kazu1) - 27, Integer), CType(ch_Teki1_1_Bw_U_V1_Val1_0_0_y(Kazu0, Kazu1) - 10, Integer)), _
                        New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Parks and resets the Val2_0_0 arrays and counters exactly as the Val1_0_0 Init does, so
    ''' slots again sit beyond the retire bound while free.
    ''' </summary>
    Public Sub InitTeki1_1_Bw_U_V1_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX Step 1
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX Step 1
                ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
        Next
    End Sub

    ''' <summary>
    ''' Works like the Val1_0_0 Put, but the angle uses factor 4 instead of 2. The spawn point
    ''' therefore moves round the circle twice as far for the same change in the Rt1 fields.
    ''' </summary>
    Public Sub PutTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0 Then

            If 1 <= m_Back_No And m_Back_No <= 7 Then
                If Kazu0 = 18 Then
                    ' With Rt1_2 = 10, Rt1_3 = 20 and the rest 0, the angle is 40°, so x ≈ Px − 75
                    ' + 191.5 = Px + 116.5 and y ≈ Py − 53 + 160.7 = Py + 107.7.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49 + 49 + 250 * System.Math.Cos((-4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) - 4 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 9 + 10 + 250 * System.Math.Sin((-4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) - 4 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 12
                    ' The heading again equals the spawn angle, pointing the shot outward along
                    ' the radius.
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = (-4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) - 4 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180
                End If
            End If

            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(Kazu0, Kazu1) = 0
            ' The slot's fields are set before active is raised, so a slot is never marked live
            ' with stale timers.
            ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Same schedule as Val1_0_0: slot ie1 fires at count 5 + 5·ie1.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then PutTeki1_1_Bw_U_V1_Val2_0_0(Kazu0, ie1)
    End Sub

    ''' <summary>
    ''' This counter runs separately from the Val1_0_0 counter. The two schedules match only if both
    ''' Set routines have been called equally often since their Inits.
    ''' </summary>
    Public Sub SetTeki1_1_Bw_U_V1_Val2_0_0(ByVal Kazu0 As Integer)
        If 1 <= m_Back_No And m_Back_No <= 7 Then
            If Kazu0 = 18 Then
                ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) += 1

                For Kazu1 As Integer = 0 To 19 Step 1
                    Set_Put1_Teki1_1_Bw_U_V1_Val2_0_0(Kazu0, Kazu1)
                Next

                ' The wrap at 200 gives the same 200-call cycle as the Val1_0_0 Set: twenty shots
                ' over counts 5–100, then silence until the reset.
                If ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

End Class
