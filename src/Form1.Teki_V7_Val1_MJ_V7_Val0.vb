' Runs two volleys of straight-flying shots fired from Teki1_1 enemies, and resets the arrays of a
' third group. Each group is a set of parallel arrays indexed (enemy, slot) holding position,
' speed, heading, a turn timer and flags, shared with the rest of the partial class. Init parks
' every slot and zeroes the fire counters; each Set call advances a counter and spawns slots
' through Set_Put3 and Put. Move steers, advances and culls active slots and tests them against
' the ch_Jiki1_1 box, and Draw paints each active slot rotated to its heading. Spawning, steering
' and drawing happen only while m_Back_No is 1 to 7.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts every slot of every enemy into the parked, inactive state and zeroes each enemy's fire
    ''' counter, so the next Set call starts a fresh 200-call cycle.
    ''' </summary>
    Sub InitTeki1_1_V7_Val1_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX 'ch_Teki1_1
            For i1 = 0 To ch_Teki1_1_V7_Val1_0_0_MAX
                ' The parked point (3830, 355) lies past the culling bound of x >= 1340, so a
                ' parked slot is far off the drawn area even if its active flag were set.
                ch_Teki1_1_V7_Val1_0_0_x(i0, i1) = 3830.0
                ch_Teki1_1_V7_Val1_0_0_y(i0, i1) = 355.0
                ch_Teki1_1_V7_Val1_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_V7_Val1_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_stf(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V7_Val1_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_V7_Val1_0_0_cnt(i0) = 0

        Next i0

    End Sub

    ''' <summary>
    ''' Activates one slot only if it is free, so a slot still in flight is never restarted by a
    ''' later volley.
    ''' </summary>
    Sub PutTeki1_1_V7_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_V7_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 21 And Kazu0 <= 23 Then
                    ' The spawn point lies on a circle of radius 274 around (Px - 2, Py + 4), at
                    ' angle 180 degrees plus half of Rtk1_2. For example, Rtk1_2 = 0 gives cos =
                    ' -1 and sin ≈ 0, so x = Px - 276 and y = Py + 4.
                    ch_Teki1_1_V7_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 274 + 274 * Cos(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180) 'Kazu0 = 21,22,23
                    ch_Teki1_1_V7_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 + 30 + 274 * Sin(PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)  'Kazu0 = 21,22,23
                    ' A speed of 16 on both axes makes each step 16 pixels long in the direction
                    ' dr, because Move scales dx by cos and dy by sin.
                    ch_Teki1_1_V7_Val1_0_0_dx(Kazu0, Kazu1) = 16 'Kazu0 = 21,22,23
                    ch_Teki1_1_V7_Val1_0_0_dy(Kazu0, Kazu1) = 16 'Kazu0 = 21,22,23
                    ch_Teki1_1_V7_Val1_0_0_dr(Kazu0, Kazu1) = PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180 '適当
                End If
            End If
            ' These resets and the activation run even when the position block above was skipped,
            ' in which case the slot keeps its last position, speed and heading.
            ch_Teki1_1_V7_Val1_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val1_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val1_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V7_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V7_Val1_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Single-slot form of Set_Put3: when the counter hits 5 + 5 * ie1 it spawns only slot ie1.
    ''' </summary>
    Sub Set_Put1_Teki1_1_V7_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V7_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V7_Val1_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' When the counter equals 5 + 5 * ie1, spawns seven slots spaced 20 apart, one in each of the
    ''' seven 20-slot bands that Move steers at different angles. For example, ie1 = 3 fires at
    ''' counter 20 into slots 3, 23, 43, ..., 123, so slot indices reach 139.
    ''' </summary>
    Sub Set_Put3_Teki1_1_V7_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V7_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V7_Val1_0_0(Kazu0, ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_V7_Val1_0_0(Kazu0, 120 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Each call counts one step for enemy Kazu0. Over counter values 5, 10, ..., 100 the twenty
    ''' calls to Set_Put3 fire twenty seven-shot salvos, and values 101 to 199 fire nothing.
    ''' </summary>
    Sub SetTeki1_1_V7_Val1_0_0(ByVal Kazu0 As Integer)
        Dim i0 As Integer

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 >= 21 And Kazu0 <= 23 Then
                ch_Teki1_1_V7_Val1_0_0_cnt(Kazu0) += 1
                For i0 = 0 To 20 - 1
                    Set_Put3_Teki1_1_V7_Val1_0_0(Kazu0, i0)
                Next i0
                ' When the counter reaches 200 it is set back to 0, so the next call makes it 1
                ' and the cycle repeats every 200 calls.
                If ch_Teki1_1_V7_Val1_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_V7_Val1_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Suuji1 is an angle in degrees. Because it is declared Integer, a half-degree argument such
    ''' as 187.5 is rounded to a whole number before the conversion to radians.
    ''' </summary>
    Sub MovePtnTeki1_1_V7_Val1_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        ' While the turn timer is between 1 and 300 the heading is overwritten on every call, so a
        ' shot follows any change in its enemy's Rtk1_2 while in flight.
        If ch_Teki1_1_V7_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V7_Val1_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V7_Val1_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If
        ' Once the timer passes 300 it goes back to 0. On that call the heading is not rewritten,
        ' and on the next call the timer is 1 again, so steering resumes.
        If ch_Teki1_1_V7_Val1_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_V7_Val1_0_0_drt(ie0, ie1) = 0

    End Sub

    ''' <summary>
    ''' For each active slot: the timer advances and the heading is set from the slot's band, then
    ''' the slot moves one step, is parked if it leaves the bounds, and can set ch_Jiki1_1_BonBon.
    ''' Motion, culling and the box test run for every active slot, whatever m_Back_No is.
    ''' </summary>
    Sub MoveTeki1_1_V7_Val1_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX 'ch_Teki1_1

            For i1 = 0 To ch_Teki1_1_V7_Val1_0_0_MAX
                If ch_Teki1_1_V7_Val1_0_0_active(i0, i1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i0 >= 21 And i0 <= 23 Then
                            ' Put leaves the timer at 0, so the first Move call makes it 1 and
                            ' replaces Put's unrounded heading before the first step.
                            ch_Teki1_1_V7_Val1_0_0_drt(i0, i1) += 1

                            ' The seven bands fan out around 180 degrees plus half of Rtk1_2, in
                            ' 8-degree steps: 180, then 188 and 172, then 196 and 164, then 204
                            ' and 156.
                            If i1 >= 0 And i1 <= 19 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 180 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 188 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 172 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 60 And i1 <= 79 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 196 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 80 And i1 <= 99 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 164 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 100 And i1 <= 119 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 204 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 120 And i1 <= 139 Then
                                MovePtnTeki1_1_V7_Val1_0_0_n28_32(i0, i1, 156 + 0.5 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                        End If
                    End If

                    '直線の動き
                    ch_Teki1_1_V7_Val1_0_0_x(i0, i1) += ch_Teki1_1_V7_Val1_0_0_dx(i0, i1) * Cos(ch_Teki1_1_V7_Val1_0_0_dr(i0, i1))
                    ' With speed 16 and dr = pi (Rtk1_2 = 0, band 0), the x step is -16 and the y
                    ' step is about 0, so the shot moves straight toward smaller x.
                    ch_Teki1_1_V7_Val1_0_0_y(i0, i1) += ch_Teki1_1_V7_Val1_0_0_dy(i0, i1) * Sin(ch_Teki1_1_V7_Val1_0_0_dr(i0, i1))

                    '画面外へ消える
                    If ch_Teki1_1_V7_Val1_0_0_x(i0, i1) <= -60 Or ch_Teki1_1_V7_Val1_0_0_x(i0, i1) >= 1340 Or ch_Teki1_1_V7_Val1_0_0_y(i0, i1) <= -600 Or ch_Teki1_1_V7_Val1_0_0_y(i0, i1) >= 1320 Then
                        ' Parking also zeroes the speed and frees the slot, so PutTeki can reuse
                        ' it in a later salvo.
                        ch_Teki1_1_V7_Val1_0_0_x(i0, i1) = 3830.0
                        ch_Teki1_1_V7_Val1_0_0_y(i0, i1) = 355.0
                        ch_Teki1_1_V7_Val1_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_V7_Val1_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_V7_Val1_0_0_active(i0, i1) = 0
                    End If

                    'わかりにくいひとのボンバーマーク
                    If ch_Teki1_1_V7_Val1_0_0_x(i0, i1) > 0 Then
                        ' The box spans x from Px + 30 to Px + 70 and y from Py + 20 to Py + 40.
                        ' The x > 0 test above does not exclude parked slots, since they sit at x
                        ' = 3830, but that point lies outside the box unless Px is near 3800.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_V7_Val1_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V7_Val1_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V7_Val1_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V7_Val1_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next i1

        Next i0

    End Sub

    ''' <summary>
    ''' Uses a new rotated Graphics for each active slot, so one shot's rotation never carries over
    ''' to the next.
    ''' </summary>
    Sub DrawTeki1_1_V7_Val1_0_0(ByVal CanvasWork As Bitmap)
        Dim g1 As Graphics
        Dim i0, i1 As Integer

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' This enemy range starts at 21 and ends at ch_Teki1_1_Bkf1_1_Hn1_1_MAX, not at 23 or
            ' ch_Teki1_1_MAX.
            For i0 = 21 To ch_Teki1_1_Bkf1_1_Hn1_1_MAX

                For i1 = 0 To ch_Teki1_1_V7_Val1_0_0_MAX
                    If ch_Teki1_1_V7_Val1_0_0_active(i0, i1) = 1 Then

                        Dim m As New Matrix()
                        ' The rotation is 180 degrees plus the heading in degrees, about the
                        ' shot's centre. For example, dr = pi gives 360, a full turn, so the
                        ' sprite is drawn unrotated.
                        m.RotateAt(CInt(180 + ch_Teki1_1_V7_Val1_0_0_dr(i0, i1) * 180 / PI), New Point(CInt(ch_Teki1_1_V7_Val1_0_0_x(i0, i1)), CInt(ch_Teki1_1_V7_Val1_0_0_y(i0, i1))))

                        ' The 54 by 26 source area is copied 1:1 to a rectangle whose top-left is
                        ' (x - 27, y - 13), so the sprite is centred on the shot's position.
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = m '座標変換行列をセットする
                        'Canvasに画像を描く
                        '中心から、ずれる
                        g1.DrawImage(PicSt2_Robo0_2_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V7_Val1_0_0_x(i0, i1) - 27), CInt(ch_Teki1_1_V7_Val1_0_0_y(i0, i1) - 13)), New Size(18 * 3, 13 * 2)), New Rectangle(New Point(0, 0), New Size(18 * 3, 13 * 2)), GraphicsUnit.Pixel)
                        ' Both the Graphics and the Matrix are disposed on each pass, because new
                        ' ones are created for every active slot.
                        g1.Dispose()
                        m.Dispose()


                    End If

                Next i1

            Next i0
        End If


    End Sub

    ''' <summary>
    ''' Same reset as the V7_Val1 group, applied to the MJ arrays.
    ''' </summary>
    Sub InitTeki1_1_MJ_V7_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX 'ch_Teki1_1
            For i1 = 0 To ch_Teki1_1_MJ_V7_Val0_0_0_MAX
                ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) = 3830.0
                ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) = 355.0
                ch_Teki1_1_MJ_V7_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_MJ_V7_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_MJ_V7_Val0_0_0_active(i0, i1) = 0
            Next i1
            ch_Teki1_1_MJ_V7_Val0_0_0_cnt(i0) = 0

        Next i0


    End Sub

    ''' <summary>
    ''' Fires only for enemy ch_Teki1_1_MAX, on a larger circle than the V7_Val1 group and with only
    ''' 0.3 of Rtk1_2 added to the angle.
    ''' </summary>
    Sub PutTeki1_1_MJ_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If ch_Teki1_1_MJ_V7_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants add up to Px + 54, so the spawn x is Px + 54 + 476 cos(theta).
                    ' For example, Rtk1_2 = 0 gives x = Px - 422.
                    ch_Teki1_1_MJ_V7_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 + 227 - 18 - 59 - 405 + 476 + 476 * Cos(PI + 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ' The constants add up to Py + 218, so y = Py + 218 - 3 * (Rt1_2 + Rt1_3) +
                    ' 476 sin(theta). This moves the spawn point up by 3 pixels for each unit of
                    ' the two Rt values.
                    ch_Teki1_1_MJ_V7_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 60 + 476 * Sin(PI + 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180)
                    ch_Teki1_1_MJ_V7_Val0_0_0_dx(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V7_Val0_0_0_dy(Kazu0, Kazu1) = 16
                    ch_Teki1_1_MJ_V7_Val0_0_0_dr(Kazu0, Kazu1) = PI + 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * PI / 180
                End If
            End If
            ch_Teki1_1_MJ_V7_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V7_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V7_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_MJ_V7_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V7_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_MJ_V7_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Single-slot form of Set_Put3 for the MJ group.
    ''' </summary>
    Sub Set_Put1_Teki1_1_MJ_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Same schedule as the V7_Val1 group: at counter 5 + 5 * ie1 it spawns slots ie1, 20 + ie1,
    ''' ..., 120 + ie1.
    ''' </summary>
    Sub Set_Put3_Teki1_1_MJ_V7_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_MJ_V7_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 40 + ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 60 + ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 80 + ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 100 + ie1)
            PutTeki1_1_MJ_V7_Val0_0_0(Kazu0, 120 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Same 200-call cycle as SetTeki1_1_V7_Val1_0_0, but the counter advances only for enemy
    ''' ch_Teki1_1_MAX.
    ''' </summary>
    Sub SetTeki1_1_MJ_V7_Val0_0_0(ByVal Kazu0 As Integer)
        Dim i0 As Integer

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If Kazu0 = ch_Teki1_1_MAX Then
                ch_Teki1_1_MJ_V7_Val0_0_0_cnt(Kazu0) += 1
                For i0 = 0 To 20 - 1
                    Set_Put3_Teki1_1_MJ_V7_Val0_0_0(Kazu0, i0)
                Next i0
                If ch_Teki1_1_MJ_V7_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_V7_Val0_0_0_cnt(Kazu0) = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same timer rule as the V7_Val1 steering: the heading is rewritten at timer 1 to 300, and the
    ''' timer goes back to 0 after 300.
    ''' </summary>
    Sub MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        If ch_Teki1_1_MJ_V7_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V7_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_MJ_V7_Val0_0_0_dr(ie0, ie1) = Suuji1 * PI / 180
        End If
        If ch_Teki1_1_MJ_V7_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_V7_Val0_0_0_drt(ie0, ie1) = 0

    End Sub

    Sub MoveTeki1_1_MJ_V7_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX 'ch_Teki1_1

            For i1 = 0 To ch_Teki1_1_MJ_V7_Val0_0_0_MAX
                If ch_Teki1_1_MJ_V7_Val0_0_0_active(i0, i1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i0 = ch_Teki1_1_MAX Then
                            ch_Teki1_1_MJ_V7_Val0_0_0_drt(i0, i1) += 1

                            ' The MJ bands fan out in 5-degree steps around 180 degrees plus 0.3
                            ' of Rtk1_2: 180, 185, 175, 190, 170, 195 and 165.
                            If i1 >= 0 And i1 <= 19 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 180 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 20 And i1 <= 39 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 185 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 40 And i1 <= 59 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 175 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 60 And i1 <= 79 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 190 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 80 And i1 <= 99 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 170 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 100 And i1 <= 119 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 195 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                            If i1 >= 120 And i1 <= 139 Then
                                MovePtnTeki1_1_MJ_V7_Val0_0_0_n28_32(i0, i1, 165 + 0.3 * ch_Teki1_1_Rtk1_2(i0))
                            End If
                        End If
                    End If

                    '直線の動き
                    ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) += ch_Teki1_1_MJ_V7_Val0_0_0_dx(i0, i1) * Cos(ch_Teki1_1_MJ_V7_Val0_0_0_dr(i0, i1))
                    ' At speed 16 a shot in band 3 (190 degrees with Rtk1_2 = 0) moves about -15.8
                    ' in x and -2.8 in y per call.
                    ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) += ch_Teki1_1_MJ_V7_Val0_0_0_dy(i0, i1) * Sin(ch_Teki1_1_MJ_V7_Val0_0_0_dr(i0, i1))

                    '画面外へ消える
                    If ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) <= -60 Or ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) >= 1340 Or ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) <= -600 Or ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) >= 1320 Then
                        ' Parks the shot and frees its slot, as the V7_Val1 group does.
                        ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) = 3830.0
                        ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) = 355.0
                        ch_Teki1_1_MJ_V7_Val0_0_0_dx(i0, i1) = 0
                        ch_Teki1_1_MJ_V7_Val0_0_0_dy(i0, i1) = 0
                        ch_Teki1_1_MJ_V7_Val0_0_0_active(i0, i1) = 0
                    End If

                    'わかりにくいひとのボンバーマーク
                    If ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) > 0 Then
                        ' Same box test against the ch_Jiki1_1 position as the V7_Val1 group.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If

            Next i1

        Next i0

    End Sub

    ''' <summary>
    ''' Draws the MJ shots with a 78 by 46 sprite, centred by placing its top-left at (x - 39, y -
    ''' 23).
    ''' </summary>
    Sub DrawTeki1_1_MJ_V7_Val0_0_0(ByVal CanvasWork As Bitmap)
        Dim g1 As Graphics
        Dim i0, i1 As Integer

        If m_Back_No >= 1 And m_Back_No <= 7 Then

            ' Only enemy ch_Teki1_1_MAX fires this volley.
            For i0 = ch_Teki1_1_MAX To ch_Teki1_1_MAX

                For i1 = 0 To ch_Teki1_1_MJ_V7_Val0_0_0_MAX
                    If ch_Teki1_1_MJ_V7_Val0_0_0_active(i0, i1) = 1 Then

                        Dim m As New Matrix()
                        ' Rotation rule as in the V7_Val1 drawing: 180 degrees plus the heading,
                        ' about the shot's centre.
                        m.RotateAt(CInt(180 + ch_Teki1_1_MJ_V7_Val0_0_0_dr(i0, i1) * 180 / PI), New Point(CInt(ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1)), CInt(ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1))))

                        ' A new Graphics is created for each shot, and it is disposed together
                        ' with its matrix below.
                        g1 = Graphics.FromImage(CanvasWork)
                        g1.Transform = m '座標変換行列をセットする
                        'Canvasに画像を描く
                        '中心から、ずれる
                        g1.DrawImage(PicSt2_Fbs2_12_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V7_Val0_0_0_x(i0, i1) - 39), CInt(ch_Teki1_1_MJ_V7_Val0_0_0_y(i0, i1) - 23)), New Size(39 * 2, 23 * 2)), New Rectangle(New Point(0, 0), New Size(39 * 2, 23 * 2)), GraphicsUnit.Pixel)
                        g1.Dispose()
                        m.Dispose()


                    End If

                Next i1

            Next i0
        End If


    End Sub

    ''' <summary>
    ''' Parks every slot of the V9_Val0 arrays for all enemies, using the same values as the two
    ''' Init methods above.
    ''' </summary>
    Sub InitTeki1_1_V9_Val0_0_0()
        Dim i0, i1 As Integer

        For i0 = 0 To ch_Teki1_1_MAX 'ch_Teki1_1
            For i1 = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
                ch_Teki1_1_V9_Val0_0_0_x(i0, i1) = 3830.0
                ch_Teki1_1_V9_Val0_0_0_y(i0, i1) = 355.0
                ch_Teki1_1_V9_Val0_0_0_dx(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_dy(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_dr(i0, i1) = 0.0
                ch_Teki1_1_V9_Val0_0_0_drt(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_acnt(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_stf(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(i0, i1) = 0
                ch_Teki1_1_V9_Val0_0_0_active(i0, i1) = 0
            Next i1
            ' Zeroes this enemy's V9_Val0 counter, as the other two Init methods do for their
            ' groups.
            ch_Teki1_1_V9_Val0_0_0_cnt(i0) = 0

        Next i0


    End Sub
End Class
