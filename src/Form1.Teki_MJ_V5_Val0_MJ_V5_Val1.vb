' Runs three pools of moving objects for ch_Teki1_1 owners: V5_Val1 (move and draw), MJ_V5_Val0
' (init, spawn, steer, move and draw) and MJ_V5_Val1 (init and spawn). Each pool is a set of
' arrays indexed by owner i0 and slot i1, sharing position, speed, heading dr, timer drt, active
' flag and a per-owner counter cnt. Init parks and clears every slot, Set is called each frame per
' owner and uses cnt to call Put on a fixed cadence, and Move steers, advances, culls and
' hit-tests each active slot. Most of this runs only while m_Back_No is 1 to 7, and only for
' owners 29 to 32 and ch_Teki1_1_MAX. Slots form five groups of 20 (0–19 up to 80–99), and each
' group gets its own heading offset.
Option Strict Off
Option Explicit On

Imports System
Imports System.Media
Imports System.Threading.Thread
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-frame step for the V5_Val1 pool: advances each active slot's drt timer, passes a heading
    ''' in whole degrees to the n56 pattern for its group, moves the slot along dr, parks it if it
    ''' leaves the area, and then tests it against the ch_Jiki1_1 box.
    ''' </summary>
    Public Sub MoveTeki1_1_V5_Val1_0_0()
        Dim i0, i1 As Integer
        For i0 = 0 To ch_Teki1_1_MAX Step 1
            For i1 = 0 To ch_Teki1_1_V5_Val1_0_0_MAX Step 1
                If ch_Teki1_1_V5_Val1_0_0_active(i0, i1) = 1 Then
                    If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                        ' For owners 29 to 32 the base heading is 180 minus half of
                        ' ch_Teki1_1_Rtk1_2, and the five groups are offset by 0, +8, -8, +16 and
                        ' -16 degrees, forming a fan; with Rtk1_2 = 40, group 0 gets 160 and group
                        ' 3 gets 176.
                        If (i0 >= 29) And (i0 <= 32) Then
                            ch_Teki1_1_V5_Val1_0_0_drt(i0, i1) += 1
                            If (i1 >= 0) And (i1 <= 19) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(180 - 0.5 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 20) And (i1 <= 39) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(188 - 0.5 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 40) And (i1 <= 59) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(172 - 0.5 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 60) And (i1 <= 79) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(196 - 0.5 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 80) And (i1 <= 99) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(164 - 0.5 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                        End If
                        ' Owner ch_Teki1_1_MAX follows Rtk1_2 more steeply (factor 0.8) with a
                        ' narrower fan (0, +6, -6, +12, -12); with Rtk1_2 = 50, group 4 gets 168 -
                        ' 40 = 128 degrees.
                        If (i0 = ch_Teki1_1_MAX) Then
                            ch_Teki1_1_V5_Val1_0_0_drt(i0, i1) += 1
                            If (i1 >= 0) And (i1 <= 19) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(180 - 0.8 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 20) And (i1 <= 39) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(186 - 0.8 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 40) And (i1 <= 59) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(174 - 0.8 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 60) And (i1 <= 79) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(192 - 0.8 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                            If (i1 >= 80) And (i1 <= 99) Then
                                MovePtnTeki1_1_V5_Val1_0_0_n56(i0, i1, CInt(168 - 0.8 * ch_Teki1_1_Rtk1_2(i0)), 1)
                            End If
                        End If
                    End If
                    ' dx and dy scale cos and sin of dr (radians), so when both are equal the slot
                    ' moves that many pixels per call along dr.
                    ch_Teki1_1_V5_Val1_0_0_x(i0, i1) += ch_Teki1_1_V5_Val1_0_0_dx(i0, i1) * Cos(ch_Teki1_1_V5_Val1_0_0_dr(i0, i1))
                    ch_Teki1_1_V5_Val1_0_0_y(i0, i1) += ch_Teki1_1_V5_Val1_0_0_dy(i0, i1) * Sin(ch_Teki1_1_V5_Val1_0_0_dr(i0, i1))
                    ' The cull area extends 60 pixels past the horizontal edges and 600 past the
                    ' vertical ones; a slot that leaves it is parked at (3830, 355), its speed is
                    ' zeroed and it is marked free so Put can reuse it.
                    If (ch_Teki1_1_V5_Val1_0_0_x(i0, i1) <= (0 - 60)) Or (ch_Teki1_1_V5_Val1_0_0_x(i0, i1) >= (0 + B1280 + 60)) Or
                        (ch_Teki1_1_V5_Val1_0_0_y(i0, i1) <= (0 - 600)) Or (ch_Teki1_1_V5_Val1_0_0_y(i0, i1) >= (0 + B720 + 600)) Then
                        ch_Teki1_1_V5_Val1_0_0_x(i0, i1) = (0 - 60) + 3890
                        ch_Teki1_1_V5_Val1_0_0_y(i0, i1) = (0 - 600) + 955
                        ch_Teki1_1_V5_Val1_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V5_Val1_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_V5_Val1_0_0_active(i0, i1) = 0
                    End If
                    ' The hit test needs x > 0 and an inclusive box from Px+30 to Px+70 and from
                    ' Py+20 to Py+40; it passes when Active is 1 or BonBon is 0, and it only ever
                    ' sets BonBon, never clears it.
                    If ch_Teki1_1_V5_Val1_0_0_x(i0, i1) > 0 Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_V5_Val1_0_0_x(i0, i1) >= (ch_Jiki1_1_Px + 30)) And (ch_Teki1_1_V5_Val1_0_0_x(i0, i1) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_V5_Val1_0_0_y(i0, i1) >= (ch_Jiki1_1_Py + 20)) And (ch_Teki1_1_V5_Val1_0_0_y(i0, i1) <= (ch_Jiki1_1_Py + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next i1
        Next i0
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Draws only while m_Back_No is 1 to 7, in two passes: owners 29 to 32 with one image, then
    ''' owner ch_Teki1_1_MAX with another; slots of other owners are not drawn here.
    ''' </summary>
    Public Sub DrawTeki1_1_V5_Val1_0_0(CanvasWork As Bitmap)
        Dim i0, i1 As Integer
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            For i0 = 29 To 32 Step 1
                For i1 = 0 To ch_Teki1_1_V5_Val1_0_0_MAX Step 1
                    If ch_Teki1_1_V5_Val1_0_0_active(i0, i1) = 1 Then
                        Dim matrix = New System.Drawing.Drawing2D.Matrix
                        ' dr is converted from radians to degrees and 180 is added, so dr = π/2
                        ' gives 270; CInt rounds both the angle and the pivot, which is the slot's
                        ' own position.
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_V5_Val1_0_0_dr(i0, i1) * 180 / PI),
                        New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V5_Val1_0_0_y(i0, i1))))

                        ' Each slot gets its own Graphics so the rotation applies to that one
                        ' image only; both the Graphics and the Matrix are disposed once it is
                        ' drawn.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        ' The destination starts at (x-28, y-11) with width ch_Teki1_1_MAX and
                        ' height 22, and the source rectangle has the same size, so the image is
                        ' copied 1:1 from its top-left corner.
                        g.DrawImage(PicSt2_Sfs4_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(i0, i1) - 28), CInt(ch_Teki1_1_V5_Val1_0_0_y(i0, i1) - 11)), New Size(ch_Teki1_1_MAX, 22)), New Rectangle(New Point(0, 0), New Size(ch_Teki1_1_MAX, 22)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next i1
            Next i0
            ' This loop runs exactly once, for owner ch_Teki1_1_MAX.
            For i0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                For i1 = 0 To ch_Teki1_1_V5_Val1_0_0_MAX Step 1
                    If ch_Teki1_1_V5_Val1_0_0_active(i0, i1) = 1 Then
                        Dim matrix = New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_V5_Val1_0_0_dr(i0, i1) * 180 / PI),
                        New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V5_Val1_0_0_y(i0, i1))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' The 74x50 image is offset by half its size, so it stays centred on the
                        ' rotation pivot.
                        g.DrawImage(PicSt2_Fbs2_7_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V5_Val1_0_0_x(i0, i1) - 37), CInt(ch_Teki1_1_V5_Val1_0_0_y(i0, i1) - 25)), New Size(74, 50)), New Rectangle(New Point(0, 0), New Size(74, 50)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next i1
            Next i0
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Parks every slot of every owner at (3830, 355), clears its speed, heading, timers and flags,
    ''' and zeroes each owner's cnt; call it before Set so the cadence starts from 0 and every slot
    ''' is free.
    ''' </summary>
    Public Sub InitTeki1_1_MJ_V5_Val0_0_0()
        Dim i0, i1 As Integer
        For i0 = 0 To ch_Teki1_1_MAX Step 1
            For i1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX Step 1
                ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) = 0 - 60 + 3890
                ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) = 0 - 600 + 955
                ch_Teki1_1_MJ_V5_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_dr(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val0_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_MJ_V5_Val0_0_0_cnt(i0) = 0
        Next i0
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Acts only on a free slot, so a repeated call for a slot that is still moving does nothing.
    ''' </summary>
    Public Sub PutTeki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                If ((Kazu0 >= 29) And (Kazu0 <= 32)) Or (Kazu0 = ch_Teki1_1_MAX) Then
                    ' The spawn point is Px+197, Py-114 (-167+364 = 197), with speed 15 on both
                    ' axes and a start heading of 320 degrees; Move overwrites that heading on its
                    ' first call.
                    ch_Teki1_1_MJ_V5_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 + 364
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114
                    ch_Teki1_1_MJ_V5_Val0_0_0_dx(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    ch_Teki1_1_MJ_V5_Val0_0_0_dr(Kazu0, Kazu1) = (320) * PI / 180 'ラジアン
                End If
            End If
            ' These resets and the activation run even when the stage or owner checks above fail;
            ' in that case the slot keeps its previous position and speed, which after Init means
            ' parked with zero speed.
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub 'プロシージャの定義の終了
    Public Sub Set_Put1_Teki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        ' Spawns slot ie1 only on the call where cnt equals 5+5*ie1; for example, ie1 = 3 fires
        ' when cnt reaches 20.
        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = ((5 + 5 * ie1)) Then
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' On the same tick it puts five slots, one in each group of 20, so each volley holds one
    ''' object per heading variant in Move.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = ((5 + 5 * ie1)) Then
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_V5_Val0_0_0(Kazu0, 80 + ie1)
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Call once per frame per owner. cnt goes up by one, and ie1 0 to 19 match cnt 5, 10 … 100, so
    ''' a volley of five leaves every fifth call for 100 calls (100 objects), followed by a pause
    ''' until the wrap. For example, cnt = 35 gives ie1 = 6 and puts slots 6, 26, 46, 66 and 86.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_V5_Val0_0_0(Kazu0 As Integer)
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            If ((Kazu0 >= 29) And (Kazu0 <= 32)) Or (Kazu0 = ch_Teki1_1_MAX) Then
                ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 00 + 20 - 1 Step 1
                    Set_Put3_Teki1_1_MJ_V5_Val0_0_0(Kazu0, ie1)
                Next ie1
                ' When cnt reaches 200 it is set back to 0 in the same call, so the next call
                ' counts 1 and a full cycle lasts 200 calls.
                If ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_V5_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' While drt is 1 to 300 this sets an absolute heading of Suuji1 degrees on every call; at 301
    ''' drt returns to 0, and the caller's increment makes it 1 again, which restarts the pattern.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n28_32(ie0 As Integer, ie1 As Integer, Suuji1 As Integer)
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = (Suuji1) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Three phases on drt: for 1 to 3 the heading is set to Suuji1 degrees; from 4 up to
    ''' ch_Teki1_1_Bkf1_1_Hn1_1_MAX, Suuji2 degrees are added on each call; from 24 to 400, Suuji3
    ''' is added. Where the last two ranges overlap, both turns apply in the same call, and at 401
    ''' the timer restarts.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer, Suuji3 As Integer)
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 0 + 3) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = (Suuji1) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 4) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += (Suuji2) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 24) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 400 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += (Suuji3) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 401 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Sets the heading to Suuji1 degrees while drt is 1 to 5, then turns it by Suuji2 degrees per
    ''' call up to 300, and restarts the timer at 301.
    ''' </summary>
    Public Sub MovePtnTeki1_1_MJ_V5_Val0_0_0_n56(ie0 As Integer, ie1 As Integer, Suuji1 As Integer, Suuji2 As Integer)
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 1) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 0 + 5) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) = (Suuji1) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 6) And (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) <= 300 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_dr(ie0, ie1) += (Suuji2) * PI / 180
        End If
        If (ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) >= 301 + 0) Then
            ch_Teki1_1_MJ_V5_Val0_0_0_drt(ie0, ie1) = 0
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' drt is incremented before the pattern call, so the first Move after Put sees drt = 1 and
    ''' replaces Put's 320 degrees with the group's own start heading.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_V5_Val0_0_0()
        Dim i0, i1 As Integer
        For i0 = 0 To ch_Teki1_1_MAX Step 1
            For i1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX Step 1
                If ch_Teki1_1_MJ_V5_Val0_0_0_active(i0, i1) = 1 Then
                    If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                        If ((i0 >= 29) And (i0 <= 32)) Or (i0 = ch_Teki1_1_MAX) Then
                            ch_Teki1_1_MJ_V5_Val0_0_0_drt(i0, i1) += 1
                            ' The start headings are 320, 328, 312, 336 and 304 degrees (320 with
                            ' ±8 and ±16), then a turn of -6 degrees per call and later -1. Group
                            ' 1, for example, holds 328 for ticks 1 to 3, then goes to 322, 316
                            ' and so on.
                            If (i1 >= 0) And (i1 <= 19) Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(i0, i1, 2 * 4 * 40, -6, -1)
                            End If
                            If (i1 >= 20) And (i1 <= 39) Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(i0, i1, 2 * 4 * 41, -6, -1)
                            End If
                            If (i1 >= 40) And (i1 <= 59) Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(i0, i1, 2 * 4 * 39, -6, -1)
                            End If
                            If (i1 >= 60) And (i1 <= 79) Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(i0, i1, 2 * 4 * 42, -6, -1)
                            End If
                            If (i1 >= 80) And (i1 <= 99) Then
                                MovePtnTeki1_1_MJ_V5_Val0_0_0_n56_p2(i0, i1, 2 * 4 * 38, -6, -1)
                            End If
                        End If
                    End If
                    ' At speed 15 and 320 degrees, cos ≈ 0.766 and sin ≈ -0.643, so each call
                    ' moves the slot about 11.5 to the right and 9.6 up on a bitmap whose y grows
                    ' downward.
                    ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) += ch_Teki1_1_MJ_V5_Val0_0_0_dx(i0, i1) * Cos(ch_Teki1_1_MJ_V5_Val0_0_0_dr(i0, i1))
                    ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) += ch_Teki1_1_MJ_V5_Val0_0_0_dy(i0, i1) * Sin(ch_Teki1_1_MJ_V5_Val0_0_0_dr(i0, i1))
                    If (ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) <= (0 - 60)) Or (ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) >= (0 + B1280 + 60)) Or
                        (ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) <= (0 - 600)) Or (ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) >= (0 + B720 + 600)) Then
                        ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) = (0 - 60) + 3890
                        ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) = (0 - 600) + 955
                        ch_Teki1_1_MJ_V5_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_MJ_V5_Val0_0_0_active(i0, i1) = 0
                    End If
                    ' Same inclusive box and flag rule as the V5_Val1 pool.
                    If ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) > 0 Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) >= (ch_Jiki1_1_Px + 30)) And (ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) <= (ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) >= (ch_Jiki1_1_Py + 20)) And (ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) <= (ch_Jiki1_1_Py + 40)) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next i1
        Next i0
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Owners 29 to 32 draw PicSt2_Robo0_0_Val00 from (x-26, y-32), 52 wide and
    ''' ch_Teki1_1_Bakuhatuen1_1_0_MAX high, again at 1:1.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_V5_Val0_0_0(CanvasWork As Bitmap)
        Dim i0, i1 As Integer
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            For i0 = 29 To 32 Step 1
                For i1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_MJ_V5_Val0_0_0_active(i0, i1) = 1 Then
                        Dim matrix = New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_V5_Val0_0_0_dr(i0, i1) * 180 / PI),
                        New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix

                        g.DrawImage(PicSt2_Robo0_0_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) - 26), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) - 32)), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New Rectangle(New Point(0, 0), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()

                    End If
                Next i1
            Next i0
            For i0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX Step 1
                For i1 = 0 To ch_Teki1_1_MJ_V5_Val0_0_0_MAX Step 1
                    If ch_Teki1_1_MJ_V5_Val0_0_0_active(i0, i1) = 1 Then
                        Dim matrix = New System.Drawing.Drawing2D.Matrix
                        matrix.RotateAt(CInt(180 + ch_Teki1_1_MJ_V5_Val0_0_0_dr(i0, i1) * 180 / PI),
                        New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1))))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = matrix
                        ' Owner ch_Teki1_1_MAX draws a 48x22 image centred on the pivot.
                        g.DrawImage(PicSt2_Robo0_0_Val03.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V5_Val0_0_0_x(i0, i1) - 24), CInt(ch_Teki1_1_MJ_V5_Val0_0_0_y(i0, i1) - 11)), New Size(48, 22)), New Rectangle(New Point(0, 0), New Size(48, 22)), GraphicsUnit.Pixel)
                        g.Dispose()
                        matrix.Dispose()
                    End If
                Next i1
            Next i0
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Same parking and reset as the MJ_V5_Val0 Init, applied to the MJ_V5_Val1 arrays and counter.
    ''' </summary>
    Public Sub InitTeki1_1_MJ_V5_Val1_0_0()
        Dim i0, i1 As Integer
        For i0 = 0 To ch_Teki1_1_MAX Step 1
            For i1 = 0 To ch_Teki1_1_MJ_V5_Val1_0_0_MAX Step 1
                ch_Teki1_1_MJ_V5_Val1_0_0_x(i0, i1) = 0 - 60 + 3890
                ch_Teki1_1_MJ_V5_Val1_0_0_y(i0, i1) = 0 - 600 + 955
                ch_Teki1_1_MJ_V5_Val1_0_0_dx(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_dy(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_dr(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_drt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_stf(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_MJ_V5_Val1_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_MJ_V5_Val1_0_0_cnt(i0) = 0
        Next i0
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Acts only on a free slot; the spawn point is placed on the end of an arm turned to the same
    ''' angle as the start heading.
    ''' </summary>
    Public Sub PutTeki1_1_MJ_V5_Val1_0_0(Kazu0 As Integer, Kazu1 As Integer)
        If ch_Teki1_1_MJ_V5_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If (m_Back_No >= 1) And (m_Back_No <= 7) Then
                If (Kazu0 >= 29) And (Kazu0 <= 32) Then
                    ' The constants add up to 123 on x and to -17 minus Bkf1_1_Hn1_1_MAX on y, so
                    ' the slot starts at (Px-44, Py-131-Bkf) plus 210 along θ = 180° + 0.5*Rtk1_2.
                    ' With Rtk1_2 = 0 this gives (Px-254, Py-131-Bkf) and heading 180 degrees at
                    ' speed 16.
                    ch_Teki1_1_MJ_V5_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 +
                        (-109 + 166 - 33 - 10 + 3 - 104 + 210) + 210 * Cos(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V5_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 +
                        (88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 50) + 210 * Sin(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V5_Val1_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V5_Val1_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V5_Val1_0_0_dr(Kazu0, Kazu1) = PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180 'ラジアン
                End If
                ' The constants give x = Px+86 + 180cosφ and y = Py-231 + 3*(Rt1_2+Rt1_3) +
                ' 180sinφ, where φ = 180° + 0.8*Rtk1_2; with Rtk1_2 = 0, x = Px-94. If one index
                ' passes both owner checks, this block runs second and its values stand.
                If Kazu0 = ch_Teki1_1_MAX Then
                    ch_Teki1_1_MJ_V5_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 +
                        (-109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180) + 180 * Cos(PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V5_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 +
                        (88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 90) + 180 * Sin(PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V5_Val1_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V5_Val1_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V5_Val1_0_0_dr(Kazu0, Kazu1) = PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180 'ラジアン
                End If
            End If
            ' As in the other Put, these resets and the activation also run when the stage or
            ' owner checks fail.
            ch_Teki1_1_MJ_V5_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V5_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V5_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub 'プロシージャの定義の終了
    Public Sub Set_Put1_Teki1_1_MJ_V5_Val1_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_V5_Val1_0_0_cnt(Kazu0) = ((5 + 5 * ie1)) Then
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, ie1)
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Puts slot ie1 and the matching slot in each of the other four groups once cnt equals
    ''' 5+5*ie1.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_MJ_V5_Val1_0_0(Kazu0 As Integer, ie1 As Integer)
        If ch_Teki1_1_MJ_V5_Val1_0_0_cnt(Kazu0) = ((5 + 5 * ie1)) Then
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_V5_Val1_0_0(Kazu0, 80 + ie1)
        End If
    End Sub 'プロシージャの定義の終了
    ''' <summary>
    ''' Same 200-call cadence as the MJ_V5_Val0 Set, but with a separate cnt array, so the two pools
    ''' keep independent phases.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_V5_Val1_0_0(Kazu0 As Integer)
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            If ((Kazu0 >= 29) And (Kazu0 <= 32)) Or (Kazu0 = ch_Teki1_1_MAX) Then
                ch_Teki1_1_MJ_V5_Val1_0_0_cnt(Kazu0) += 1
                For ie1 = 0 To 00 + 20 - 1 Step 1
                    Set_Put3_Teki1_1_MJ_V5_Val1_0_0(Kazu0, ie1)
                Next ie1
                If ch_Teki1_1_MJ_V5_Val1_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_MJ_V5_Val1_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub 'プロシージャの定義の終了
End Class
