' Spawns, moves, draws and hit-tests two groups of enemy projectiles. Each group is held in
' parallel arrays indexed by enemy slot (Kazu0) and projectile slot (Kazu1), plus a spawn counter
' for each enemy. A Set routine advances an enemy's counter once per call and, at chosen counts,
' calls Put, which claims only projectile slots whose active flag is 0 and gives them a start
' position, speed and heading. Both Set routines act only when m_Back_No is 1 to 7. The Move
' routines step every active projectile along its heading, park and deactivate those that leave
' the play area, and set ch_Jiki1_1_BonBon when one falls inside a box offset from
' ch_Jiki1_1_Px/Py.
Option Strict Off
Option Explicit On

Partial Public Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Claims one slot of the ring projectile array. Only a slot whose active flag is 0 is touched,
    ''' so a call for a slot still in flight does nothing; this lets
    ''' SetTeki1_1_MJ_V18_108_En_Val4_0_0 reuse the same slot ranges every 200-call cycle without
    ''' disturbing live projectiles.
    ''' </summary>
    Public Sub PutTeki1_1_MJ_V18_108_En_Val4_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 0 Then
            ' The start position is computed only for stage values 1–7 and for the enemy at index
            ' ch_Teki1_1_MAX, the same conditions SetTeki1_1_MJ_V18_108_En_Val4_0_0 checks before
            ' calling.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants reduce to Px + 86, and the cosine term places the spawn point
                    ' on a 180-pixel circle whose angle is 180° plus 0.8 times ch_Teki1_1_Rtk1_2
                    ' degrees. Example: Rtk1_2 = 0 gives cos(π) = −1, so x = Px + 86 − 180 = Px −
                    ' 94.
                    ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180 + 180 * Math.Cos(Math.PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                    ' The constants reduce to Py − 231, shifted by three times Rt1_2 plus three
                    ' times Rt1_3, and the sine term uses the same angle as x, so both coordinates
                    ' lie on the same circle. With Rtk1_2 = 0, sin(π) = 0, so y = Py − 231 +
                    ' 3·(Rt1_2 + Rt1_3).
                    ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 180 * Math.Sin(Math.PI + 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180.0#)
                End If
            End If
            ' Both speed components are 16 for all 108 slots; MoveTeki multiplies them by the
            ' cosine and sine of dr, so each step is 16 pixels long.
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dx(Kazu0, Kazu1) = 16
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' The six blocks below split slots 0–107 into rings of 18. Each heading is 20° times
            ' the slot's position within its ring, plus 180°, so one ring covers a full circle in
            ' 20° steps. Example: Kazu1 = 20 is position 2 of ring 18–35, giving 40° + 180° =
            ' 220°; Kazu1 = 0 gives 180°, a straight leftward step.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 0)) * Math.PI / 180.0# + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 18)) * Math.PI / 180.0# + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 36)) * Math.PI / 180.0# + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 54)) * Math.PI / 180.0# + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 72)) * Math.PI / 180.0# + Math.PI
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = (20 * (Kazu1 - 90)) * Math.PI / 180.0# + Math.PI
            End If
            ' Per-slot counters and flags are cleared so that nothing from the slot's previous use
            ' carries over; the active flag is set last.
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 1 'active
        End If
    End Sub
    ''' <summary>
    ''' Schedules the ring projectiles once per call, acting only for stage 1–7 and only for the
    ''' enemy at index ch_Teki1_1_MAX. The counter rises by one per call. At counts 10, 15, 30, 35,
    ''' 50 and 55 it fires one 18-slot ring, using slots 0–17, 18–35, 36–53, 54–71, 72–89 and 90–107
    ''' in that order.
    ''' </summary>
    Public Sub SetTeki1_1_MJ_V18_108_En_Val4_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) + 1
                ' Because these are equality tests, each ring fires exactly once per counter
                ' cycle. Rings come in pairs 5 calls apart, and the pairs start 20 calls apart
                ' (10/15, 30/35, 50/55).
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 10 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 0 To 17
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 15 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 18 To 35
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 30 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 36 To 53
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 35 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 54 To 71
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 50 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 72 To 89
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 55 Then
                    Dim Kazu1 As Integer
                    For Kazu1 = 90 To 107
                        PutTeki1_1_MJ_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If

                ' Both branches reset the counter once it reaches 200, so the six-ring burst
                ' repeats every 200 calls for any enemy index.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 0
                    End If
                Else
                    If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) >= 200 Then
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances every active ring projectile in all enemy rows. There is no stage check here, so
    ''' projectiles already in flight keep moving after m_Back_No leaves 1–7.
    ''' </summary>
    Public Sub MoveTeki1_1_MJ_V18_108_En_Val4_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_MJ_V18_108_En_Val4_0_0_MAX
                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' x and y each move by speed times the cosine or sine of dr; with dx = dy = 16
                    ' this is a 16-pixel step along heading dr, with y growing downward as in GDI+
                    ' coordinates.
                    ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) + (ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) + (ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1)))
                    ' Leaving the box x −60..1340, y −60..780 parks the slot at (3830, 355) with
                    ' zero speed and clears its active flag, which frees the slot for the next
                    ' Put.
                    If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) <= -60.0# Or ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) >= 1340.0# Or ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) <= -60.0# Or ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) >= 780.0# Then
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) = 3830.0#
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) = 355.0#
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 0 'inactive
                    End If
                    'Jiki&Teki Ato1 BonBon Set
                    If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) > 0.0# Then
                        ' The hit test runs only while the player is active or no hit is already
                        ' flagged. It only ever sets the flag to 1, and the projectile stays
                        ' active after a hit.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 30 pixels wide and 40 tall, covering 20–50 pixels
                            ' right of and 30–70 pixels below ch_Jiki1_1_Px/Py, bounds inclusive.
                            ' A projectile at (Px + 35, Py + 50) sets the flag; one at Px + 10
                            ' does not.
                            If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub
    ''' <summary>
    ''' Draws each active ring projectile onto CanvasWork, rotated to match its heading; nothing is
    ''' drawn when the stage is outside 1–7.
    ''' </summary>
    Public Sub DrawTeki1_1_MJ_V18_108_En_Val4_0_0(ByVal CanvasWork As Bitmap)
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' Only row ch_Teki1_1_MAX is drawn, which is the only enemy index
            ' SetTeki1_1_MJ_V18_108_En_Val4_0_0 spawns for.
            For Kazu0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For Kazu1 = 0 To ch_Teki1_1_MJ_V18_108_En_Val4_0_0_MAX
                    If ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 1 Then
                        Dim g As Graphics
                        Dim myMatrix As System.Drawing.Drawing2D.Matrix = New System.Drawing.Drawing2D.Matrix()
                        ' The rotation angle is the heading in degrees plus 135, rounded to an
                        ' integer by CInt, applied about the projectile's own point. Example: dr =
                        ' π gives 180 + 135 = 315 degrees.
                        myMatrix.RotateAt(CInt(135.0# + ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) * 180.0# / Math.PI), New Point(CInt(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1))))
                        g = System.Drawing.Graphics.FromImage(CanvasWork)
                        g.Transform = myMatrix
                        ' The source is the 44 by 22 pixel region at the top-left of the image,
                        ' drawn unscaled into a 44 by 22 rectangle whose corner is 22 left of and
                        ' 11 above (x, y). This centres the sprite on the projectile.
                        g.DrawImage(PicSt2_Fbs2_7_Val01.Image, New System.Drawing.Rectangle(New System.Drawing.Point(CInt(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) - (88.0# / 4.0#)), CInt(ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) - (44.0# / 4.0#))), New System.Drawing.Size(CInt(88.0# / 2.0#), CInt(44.0# / 2.0#))), New System.Drawing.Rectangle(New Point(0, 0), New System.Drawing.Size(CInt(88.0# / 2.0#), CInt(44.0# / 2.0#))), GraphicsUnit.Pixel)
                        ' A Graphics object and a matrix are created and disposed for each
                        ' projectile, so each draw carries only its own rotation.
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next Kazu1
            Next Kazu0
        End If
    End Sub

    ''' <summary>
    ''' Puts every slot of the second projectile group into the parked state at (3830, 355), with
    ''' speed, heading, timers and flags at zero, and zeroes each enemy's spawn counter.
    ''' </summary>
    Public Sub InitTeki1_1_Bw_U_V1_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830.0#
                ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355.0#
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next Kazu1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
        Next Kazu0
    End Sub
    ''' <summary>
    ''' Claims one slot of the second group if its active flag is 0. The start position, speed and
    ''' heading depend on which enemy index group Kazu0 falls in.
    ''' </summary>
    Public Sub PutTeki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Using integer division, 31 \ 2 = 15 and 41 \ 2 = 20, so enemies 3–6 fire from
                ' (Px + 35, Py − 5). Enemies 12–17 below use 51 \ 2 = 25 and fire from (Px + 40,
                ' Py − 10).
                If Kazu0 >= 3 And Kazu0 <= 6 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (31 \ 2) + (41 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (31 \ 2) - (41 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
                If Kazu0 >= 12 And Kazu0 <= 17 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + (31 \ 2) + (51 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + (31 \ 2) - (51 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
                ' The offsets reduce to Px − 75 + 250 = Px + 175 and Py − 30 − 42 + 9 + 10 = Py −
                ' 53. Since cos(0) = 1 and sin(0) = 0, the circle term only shifts x.
                If Kazu0 = 18 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (150 \ 2) - 49 + 49 + 250 * Math.Cos(0.0#)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (60 \ 2) - 42 + (18 \ 2) + (21 \ 2) + 250 * Math.Sin(0.0#)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
                If Kazu0 = 19 Then
                    ' This gives (Px − 55 + 140, Py − 13) = (Px + 85, Py − 13).
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (110 \ 2) + (281 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 13
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
                ' This gives (Px + 121, Py − 154), with speed 13 instead of 12.
                If Kazu0 = 24 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (150 \ 2) + (41 \ 2) + 176
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (60 \ 2) - 124
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
                ' This gives (Px + 45, Py − 25) for enemies 25 and 27, also at speed 13.
                If Kazu0 = 25 Or Kazu0 = 27 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - (31 \ 2) + (121 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - (51 \ 2)
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0#
                End If
            End If
            ' drt is zeroed because MoveTeki uses it as the steering timer; a new shot must start
            ' its turn sequence from tick 1.
            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 'active
        End If
    End Sub
    ''' <summary>
    ''' Fires slot ie1 when the enemy's counter equals 5 + 5·ie1. Slot 0 fires at count 5, slot 1 at
    ''' 10 and slot 19 at 100, giving one projectile every 5 calls, each in its own slot.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' Schedules the second group once per call, limited to stage 1–7 and to the enemy indexes that
    ''' PutTeki1_1_Bw_U_V1_Val0_0_0 positions. Each call advances that enemy's counter, offers slots
    ''' 0–19 to Set_Put1 and wraps the counter at 200. The result is a stream of 20 shots over
    ''' counts 5–100 followed by a 100-call pause.
    ''' </summary>
    Public Sub SetTeki1_1_Bw_U_V1_Val0_0_0(ByVal Kazu0 As Integer)
        Dim ie1 As Integer
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If (Kazu0 >= 3 And Kazu0 <= 6) Or (Kazu0 >= 12 And Kazu0 <= 17) Or Kazu0 = 18 Or Kazu0 = 19 Or Kazu0 = 24 Or Kazu0 = 25 Or Kazu0 = 27 Then
                ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) + 1
                ' Only slots 0–19 are filled from here, so the stream always has 20 shots whatever
                ' ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX is.
                For ie1 = 0 To 19
                    Set_Put1_Teki1_1_Bw_U_V1_Val0_0_0(Kazu0, ie1)
                Next ie1
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steers and moves each active projectile of the second group. A per-slot timer, drt, chooses
    ''' the turn rule on each call: a fixed start heading, then a fast turn, then a slow drift. The
    ''' timer wraps after 400.
    ''' </summary>
    Public Sub MoveTeki1_1_Bw_U_V1_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX
                If ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    ' Steering happens only in stage 1–7; outside that range dr stays fixed, but
                    ' the position step below still runs.
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Ticks 1–3 aim at 330°. Ticks 4–18 subtract 10° each, so 15 turns reach
                        ' 330 − 150 = 180°, a leftward heading. Ticks 19–400 then drift 0.4° per
                        ' tick. With y growing downward, the path bends from up-right through
                        ' straight up to leftward.
                        If (Kazu0 >= 3 And Kazu0 <= 6) Or (Kazu0 >= 12 And Kazu0 <= 17) Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 330.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 18 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 10.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 19 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.4# * Math.PI / 180.0#
                            End If
                            ' At 401, drt returns to 0; on the next call it becomes 1 and the
                            ' heading snaps back to the start angle, so the sequence repeats.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        ' Starts at 0° (rightward) and turns −10° per tick for 18 ticks to −180°
                        ' (leftward), passing straight up. It then drifts 0.5° per tick.
                        If Kazu0 = 18 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 21 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 10.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 22 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.5# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        ' Starts at 330° and turns −15° per tick for 10 ticks to 180°, then drifts
                        ' 0.5° per tick. This is a sharper turn than enemies 3–6 make.
                        If Kazu0 = 19 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 330.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 15.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.5# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        ' Starts at 320° and turns −10° per tick for 14 ticks to 180°, then drifts
                        ' 0.4° per tick; enemies 25 and 27 below follow the same rule.
                        If Kazu0 = 24 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 320.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 17 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 10.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 18 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.4# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If Kazu0 = 25 Or Kazu0 = 27 Then
                            ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) + 1
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 320.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 17 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 10.0# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 18 And ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1) - 0.4# * Math.PI / 180.0#
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    ' This is the same step as for the ring projectiles. At speed 12 and heading
                    ' 330°, it moves about +10.4 in x and −6 in y per tick.
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) + (ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' The vertical limits here are −600 and 1320, much wider than the ring
                    ' projectiles' −60 and 780, so a projectile can travel far past y = −60 while
                    ' turning without being parked. The x limits are still −60..1340.
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= -60.0# Or ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1340.0# Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= -600.0# Or ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= 1320.0# Then
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830.0#
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355.0#
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 'inactive
                    End If
                    'Jiki&Teki Ato1 BonBon Set
                    If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) > 0.0# Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box is 40 wide and 20 tall, covering x from Px + 30 to Px +
                            ' 70 and y from Py + 20 to Py + 40, which differs from the ring
                            ' projectiles' box. As there, a hit only sets the flag and leaves the
                            ' projectile active.
                            If ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next Kazu1
        Next Kazu0
    End Sub
End Class
