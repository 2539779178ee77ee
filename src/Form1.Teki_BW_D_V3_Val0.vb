' Runs three pools of moving sprites, each stored in Form1 arrays indexed by owner i and slot i2:
' MJ_BW_U, BW_D and MJ_BW_D. Init parks every slot at (3830, 355), inactive and with zero speed.
' Set counts calls per owner and, on fixed counts, calls Put to activate three slots at once on a
' circle of radius 278 around an offset from the owner's position. Each Move call advances a
' slot's drt timer and lets a MovePtn helper set or turn its heading dr. It then steps x and y,
' retires the slot once it leaves the bounds, and sets ch_Jiki1_1_BonBon on overlap. Draw paints
' each active slot rotated to its heading; steering, spawn placement and drawing act only for
' owner 33 while m_Back_No is 1 to 7.
Option Strict On
Option Explicit On

Imports System
Imports System.Convert
Imports System.Random
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.ControlChars
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Heading program driven by drt, which the caller advances. For ticks 1–5 dr is fixed at
    ''' Suuji1 degrees (stored as radians); for ticks 6–300 it turns by Suuji2 degrees per call; at
    ''' 301 drt drops to 0, so the cycle repeats. Example: Suuji1=90 and Suuji2=2 give 90° up to
    ''' tick 5, 92° at tick 6 and 680° at tick 300.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Three-phase heading program: ticks 1–3 set dr to Suuji1 degrees, ticks 4 to
    ''' ch_Teki1_1_Bkf1_1_Hn1_1_MAX add Suuji2 degrees each call, and ticks 24–400 add Suuji3. The
    ''' two turning ranges can overlap, in which case both turns apply on the same tick. Reaching
    ''' 401 resets drt to 0.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Per-frame update for every active MJ_BW_U slot of every owner. Steering is applied only for
    ''' owner 33, but motion, retirement and the hit test run for all active slots.
    ''' </summary>
    Sub MoveTeki1_1_MJ_BW_U_V3_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For i2 As Integer = 0 To ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_MAX
                If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(i, i2) = 1) Then

                    If (m_Back_No >= 1 And m_Back_No <= 7) Then

                        If (i = 33) Then
                            ' Incremented before the pattern call, so a slot whose drt is 0 sees
                            ' tick 1 on this call and gets its start heading before its first
                            ' step.
                            ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(i, i2) += 1

                            ' Each band of 20 slots starts on its own heading: 320°, 328° or 312°
                            ' plus 0.8·ch_Teki1_1_Rtk1_2, which forms a three-way fan 8° apart. It
                            ' then turns −7° per tick. Example: Rtk1_2=50 gives 360°, 368° and
                            ' 352°; CInt rounds to whole degrees.
                            If (i2 >= 0 And i2 <= 19) Then
                                MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n56_p2(i, i2, CInt(320 + 0.8 * ch_Teki1_1_Rtk1_2(i)), -7, 0)
                            End If
                            If (i2 >= 20 And i2 <= 39) Then
                                MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n56_p2(i, i2, CInt(328 + 0.8 * ch_Teki1_1_Rtk1_2(i)), -7, 0)
                            End If
                            If (i2 >= 40 And i2 <= 59) Then
                                MovePtnTeki1_1_MJ_BW_U_V3_Val0_0_0_n56_p2(i, i2, CInt(312 + 0.8 * ch_Teki1_1_Rtk1_2(i)), -7, 0)
                            End If

                        End If

                    End If

                    ' Separate x and y speeds scale the cosine and sine, so with dx=dy the slot
                    ' moves dx pixels per call along dr.
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) += ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dx(i, i2) * Cos(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(i, i2))
                    ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) += ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dy(i, i2) * Sin(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(i, i2))
                    ' The box runs from −60 to 1340 in x and from −600 to 1320 in y. Leaving it
                    ' parks the slot back at its Init values and frees it for reuse.
                    If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) <= -60 _
                        Or ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) >= 1340 _
                        Or ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) <= -600 _
                        Or ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) >= 1320) Then

                        ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) = 3830
                        ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) = 355
                        ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dx(i, i2) = 0
                        ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dy(i, i2) = 0

                        ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(i, i2) = 0 '消す

                    End If

                    ' Only slots with a positive x take part in the hit test.
                    If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) > 0) Then

                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' The hit window is 40 pixels wide and 20 tall, relative to the
                            ' ch_Jiki1_1 position. Example: Px=100 and Py=200 give x 130–170 and y
                            ' 220–240. This code only ever sets the flag to 1, never clears it.
                            If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) >= ch_Jiki1_1_Px + 30 _
                                And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) <= ch_Jiki1_1_Px + 70) Then

                                If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) >= ch_Jiki1_1_Py + 20 _
                                    And ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) <= ch_Jiki1_1_Py + 40) Then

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
    ''' Paints only owner 33, and only while m_Back_No is 1 to 7.
    ''' </summary>
    Sub DrawTeki1_1_MJ_BW_U_V3_Val0_0_0(ByVal CanvasWork As Bitmap)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For i As Integer = 33 To 33
                For i2 As Integer = 0 To ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_MAX
                    If (ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(i, i2) = 1) Then
                        Dim g As Graphics
                        Dim aff As New System.Drawing.Drawing2D.Matrix
                        ' The matrix turns the canvas about the slot's own point by the heading
                        ' plus 180°, rounded to whole degrees, so the image points a half-turn
                        ' from dr.
                        aff.RotateAt(CInt(180.0 + ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(i, i2) * 180.0 / PI), New Point(CInt(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2)), CInt(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2))))
                        ' A new Graphics is made for each slot, so each slot gets its own
                        ' transform. It is disposed below together with the matrix.
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = aff

                        If (i = 33) Then
                            ' The full 66×28 source image is drawn centred on (x, y) by offsetting
                            ' the rectangle by half its width (33) and height (14).
                            g.DrawImage(PicSt2_Sfs2_1_Val01.Image,
                                               New Rectangle(New Point(CInt(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(i, i2) - 33), CInt(ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(i, i2) - 14)), New Size(66, 28)),
                                               New Rectangle(New Point(0, 0), New Size(66, 28)),
                                               GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        aff.Dispose()

                    End If

                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Resets every slot of every owner to the parked, inactive state and zeroes each owner's spawn
    ''' counter.
    ''' </summary>
    Public Sub InitTeki1_1_BW_D_V3_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For i2 As Integer = 0 To ch_Teki1_1_BW_D_V3_Val0_0_0_MAX
                ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) = 3830
                ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) = 355
                ch_Teki1_1_BW_D_V3_Val0_0_0_dx(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_dy(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_dr(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_drt(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_acnt(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_stf(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon_cnt(i, i2) = 0
                ch_Teki1_1_BW_D_V3_Val0_0_0_active(i, i2) = 0
            Next
            ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Only a free slot is filled, so a Put on a live slot leaves it unchanged. If Kazu0 isn't 33
    ''' or m_Back_No is outside 1 to 7, the slot is still activated but keeps the position and speed
    ''' it already held.
    ''' </summary>
    Public Sub PutTeki1_1_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No >= 1 And m_Back_No <= 7) Then

                If (Kazu0 = 33) Then
                    ' The spawn point lies 278 pixels from (Px−80, Py+133), where −45+60+118 =
                    ' 133, at angle θ = −0.8·Rtk1_2 degrees. Example: Rtk1_2=0 puts it at (Px+198,
                    ' Py+133).
                    ch_Teki1_1_BW_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + (278 * Cos(-0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0))
                    ch_Teki1_1_BW_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 + 118 + (278 * Sin(-0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0))
                    ch_Teki1_1_BW_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_BW_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
                    ' The heading starts at θ. When the next Move sees owner 33 with m_Back_No 1
                    ' to 7, tick 1 replaces it with the band heading before the first step.
                    ch_Teki1_1_BW_D_V3_Val0_0_0_dr(Kazu0, Kazu1) = -0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0
                End If

            End If

            ' Restarting drt at 0 makes the next Move run the steering program from tick 1.
            ch_Teki1_1_BW_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_BW_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Fires slot ie1 when the owner's counter equals 5+5·ie1. Example: slot 3 fires at count 20.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1)) Then
            PutTeki1_1_BW_D_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' On the same count, fires one slot in each band of 20: ie1, ie1+20 and ie1+40, so the three
    ''' fan headings launch together.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1)) Then
            PutTeki1_1_BW_D_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_BW_D_V3_Val0_0_0(Kazu0, (20 + ie1))
            PutTeki1_1_BW_D_V3_Val0_0_0(Kazu0, (40 + ie1))
        End If
    End Sub

    ''' <summary>
    ''' Each call advances owner 33's counter. Counts 5, 10, …, 100 release triples for slots 0–19,
    ''' counts 101–199 release nothing, and the counter returns to 0 at 200, so a volley repeats
    ''' every 200 calls.
    ''' </summary>
    Public Sub SetTeki1_1_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (Kazu0 = 33) Then
                ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie0 As Integer = 0 To 19
                    Set_Put3_Teki1_1_BW_D_V3_Val0_0_0(Kazu0, ie0)
                Next
                ' The reset comes after the spawn checks. Count 200 never matches a slot, and the
                ' next call starts again from 1.
                If (ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds dr at Suuji1 degrees for every tick from 1 to 300, then resets drt at 301.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same timing as the MJ_BW_U two-phase program, applied to BW_D slots.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Same three-phase timing as the MJ_BW_U version, with the same possible overlap of the Suuji2
    ''' and Suuji3 ranges.
    ''' </summary>
    Sub MovePtnTeki1_1_BW_D_V3_Val0_0_0_n56_p2(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer, ByVal Suuji3 As Integer)
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 3) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 4 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 24 And ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 400) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji3 * PI / 180.0
        End If
        If (ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 401) Then
            ch_Teki1_1_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub


    ''' <summary>
    ''' Mirrors the MJ_BW_U update with the opposite sense of heading and turn.
    ''' </summary>
    Sub MoveTeki1_1_BW_D_V3_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For i2 As Integer = 0 To ch_Teki1_1_BW_D_V3_Val0_0_0_MAX
                If (ch_Teki1_1_BW_D_V3_Val0_0_0_active(i, i2) = 1) Then

                    If (m_Back_No >= 1 And m_Back_No <= 7) Then

                        If (i = 33) Then
                            ch_Teki1_1_BW_D_V3_Val0_0_0_drt(i, i2) += 1
                            If (i2 >= 0 And i2 <= 19) Then
                                ' Band start headings are 40°, 32° and 48° minus 0.8·Rtk1_2,
                                ' turning +7° per tick. Example: Rtk1_2=50 gives 0°, −8° and 8°.
                                MovePtnTeki1_1_BW_D_V3_Val0_0_0_n56_p2(i, i2, CInt(40 - 0.8 * ch_Teki1_1_Rtk1_2(i)), 7, 0)
                            End If
                            If (i2 >= 20 And i2 <= 39) Then
                                MovePtnTeki1_1_BW_D_V3_Val0_0_0_n56_p2(i, i2, CInt(32 - 0.8 * ch_Teki1_1_Rtk1_2(i)), 7, 0)
                            End If
                            If (i2 >= 40 And i2 <= 59) Then
                                MovePtnTeki1_1_BW_D_V3_Val0_0_0_n56_p2(i, i2, CInt(48 - 0.8 * ch_Teki1_1_Rtk1_2(i)), 7, 0)
                            End If
                        End If

                    End If

                    ' Steps the slot along dr using the same cos/sin scaling as the MJ_BW_U pool.
                    ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) += ch_Teki1_1_BW_D_V3_Val0_0_0_dx(i, i2) * Cos(ch_Teki1_1_BW_D_V3_Val0_0_0_dr(i, i2))
                    ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) += ch_Teki1_1_BW_D_V3_Val0_0_0_dy(i, i2) * Sin(ch_Teki1_1_BW_D_V3_Val0_0_0_dr(i, i2))
                    ' Uses the same bounds and parking values as the MJ_BW_U pool.
                    If (ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) <= -60 _
                        Or ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) >= 1340 _
                        Or ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) <= -600 _
                        Or ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) >= 1320) Then

                        ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) = 3830
                        ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) = 355
                        ch_Teki1_1_BW_D_V3_Val0_0_0_dx(i, i2) = 0
                        ch_Teki1_1_BW_D_V3_Val0_0_0_dy(i, i2) = 0

                        ch_Teki1_1_BW_D_V3_Val0_0_0_active(i, i2) = 0 '消す

                    End If

                    If (ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) > 0) Then

                        If (ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0) Then
                            ' Uses the same 40×20 hit window as the MJ_BW_U pool.
                            If (ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) >= ch_Jiki1_1_Px + 30 _
                                And ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) <= ch_Jiki1_1_Px + 70) Then

                                If (ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) >= ch_Jiki1_1_Py + 20 _
                                    And ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) <= ch_Jiki1_1_Py + 40) Then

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
    ''' Paints only owner 33 under the same stage condition, but uses the PicSt2_Sfs2_1_Val02 image.
    ''' </summary>
    Sub DrawTeki1_1_BW_D_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For i As Integer = 33 To 33
                For i2 As Integer = 0 To ch_Teki1_1_BW_D_V3_Val0_0_0_MAX
                    If (ch_Teki1_1_BW_D_V3_Val0_0_0_active(i, i2) = 1) Then
                        Dim g As Graphics
                        Dim aff As New System.Drawing.Drawing2D.Matrix
                        ' Rotates by the heading plus 180°, as in the MJ_BW_U drawing, so the
                        ' Val02 image turns with dr.
                        aff.RotateAt(CInt(180.0 + ch_Teki1_1_BW_D_V3_Val0_0_0_dr(i, i2) * 180.0 / PI), New Point(CInt(ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2)), CInt(ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = aff

                        If (i = 33) Then
                            g.DrawImage(PicSt2_Sfs2_1_Val02.Image,
                                               New Rectangle(New Point(CInt(ch_Teki1_1_BW_D_V3_Val0_0_0_x(i, i2) - 33), CInt(ch_Teki1_1_BW_D_V3_Val0_0_0_y(i, i2) - 14)), New Size(66, 28)),
                                               New Rectangle(New Point(0, 0), New Size(66, 28)),
                                               GraphicsUnit.Pixel)
                        End If
                        ' Releases this slot's Graphics and matrix before the next active slot
                        ' gets its own.
                        g.Dispose()
                        aff.Dispose()

                    End If

                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Parks all MJ_BW_D slots of every owner and zeroes the per-owner counters, the same way the
    ''' BW_D Init does.
    ''' </summary>
    Public Sub InitTeki1_1_MJ_BW_D_V3_Val0_0_0()
        For i As Integer = 0 To ch_Teki1_1_MAX
            For i2 As Integer = 0 To ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_MAX
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(i, i2) = 3830
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(i, i2) = 355
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dx(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dy(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_acnt(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_stf(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon_cnt(i, i2) = 0
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(i, i2) = 0
            Next
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(i) = 0
        Next
    End Sub

    ''' <summary>
    ''' Same guard and fallthrough as the BW_D Put, but the spawn angle has the opposite sign.
    ''' </summary>
    Public Sub PutTeki1_1_MJ_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No >= 1 And m_Back_No <= 7) Then

                If (Kazu0 = 33) Then
                    ' θ = +0.8·Rtk1_2 degrees reflects the BW_D spawn point across the horizontal
                    ' line through the centre. Example: Rtk1_2=50 gives θ=40°, about (Px+133,
                    ' Py+312).
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 + (278 * Cos(0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0))
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 60 + 118 + (278 * Sin(0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0))
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dx(Kazu0, Kazu1) = 14
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dy(Kazu0, Kazu1) = 14
                    ' The starting heading equals the spawn angle θ.
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(Kazu0, Kazu1) = 0 + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180.0
                End If

            End If

            ' Resetting drt to 0 makes the steering program start from tick 1.
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub

    ''' <summary>
    ''' Slot ie1 fires at count 5+5·ie1, the same schedule the BW_D pool uses.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_MJ_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1)) Then
            PutTeki1_1_MJ_BW_D_V3_Val0_0_0(Kazu0, ie1)
        End If
    End Sub

    ''' <summary>
    ''' Fires one slot in each band of 20, so all three launch on the same count.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_MJ_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(Kazu0) = 5 + (5 * ie1)) Then
            PutTeki1_1_MJ_BW_D_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_BW_D_V3_Val0_0_0(Kazu0, (20 + ie1))
            PutTeki1_1_MJ_BW_D_V3_Val0_0_0(Kazu0, (40 + ie1))
        End If
    End Sub

    ''' <summary>
    ''' Runs its own 200-call counter with the same 5-to-100 firing window as the BW_D pool.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_BW_D_V3_Val0_0_0(ByVal Kazu0 As Integer)
        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            If (Kazu0 = 33) Then
                ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(Kazu0) += 1
                For ie0 As Integer = 0 To 19
                    Set_Put3_Teki1_1_MJ_BW_D_V3_Val0_0_0(Kazu0, ie0)
                Next
                ' Resetting after the spawn checks means the cycle restarts at count 1 on the next
                ' call.
                If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(Kazu0) >= 200) Then
                    ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Fixes dr at Suuji1 degrees throughout ticks 1–300; drt resets at 301.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub

    ''' <summary>
    ''' Sets dr to Suuji1 for ticks 1–5, turns it by Suuji2 per tick through 300, and resets drt at
    ''' 301.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_BW_D_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 5) Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 6 And ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) <= 300) Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * PI / 180.0
        End If
        If (ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) >= 301) Then
            ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub


End Class
