' Spawns, moves, draws and resets enemy shots. The shots live in parallel two-dimensional arrays
' indexed by enemy number (Kazu0) and shot slot (Kazu1), each slot holding position, per-axis
' speed, heading in radians, a tick counter (drt) and an active flag. The Init routines park slots
' at x 3830, stopped and inactive. SetTeki advances a per-enemy counter and, through SetPtn5,
' calls Put to arm slots at the enemy's position. The Move routines steer by drt, advance along
' the heading, retire shots past the play bounds and set ch_Jiki1_1_BonBon on a hit. The Draw
' routines paint each active slot rotated to its heading. Steering, spawning and drawing depend on
' m_Back_No being 1 to 7, but the position update and hit test run for every active slot.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Advances every active D shot by one tick. The outer loop covers enemy indices 0 through
    ''' ch_Teki1_1_MAX, and the inner loop always covers slots 0 to 19, whatever
    ''' ch_Teki1_1_D_V1_Val0_0_0_MAX holds. Both loops are Do...Loop Until, so index 0 is visited
    ''' even when the bound is below 0.
    ''' </summary>
    Sub MoveTeki1_1_D_V1_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        Kazu0 = 0
        Do
            Kazu1 = 0
            Do
                ' Inactive slots are skipped entirely, so parked shots neither move nor take part
                ' in the hit test.
                If (ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then

                    If (m_Back_No >= 1 And m_Back_No <= 7) Then
                        ' VB evaluates And before Or, so this is three ranges: enemies 3 to 6, 12
                        ' to 17 and 25 to 28 share one steering program.
                        If (Kazu0 >= 3) And (Kazu0 <= 6) Or (Kazu0 >= 12) And (Kazu0 <= 17) Or (Kazu0 >= 25) And (Kazu0 <= 28) Then

                            ' drt counts ticks since the shot was armed, and the ranges below pick
                            ' the steering phase from it.
                            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                ' For ticks 1 to 3 the heading is forced to PI, straight left,
                                ' because cos(PI) is -1 and sin(PI) is 0.
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13) Then
                                    ' From tick 4 the heading drops by 1.2 degrees per tick. With
                                    ' y growing downward on screen, an angle just under PI has a
                                    ' positive sine, so the shot curves down. At a speed of 10 per
                                    ' tick, for example, that is a circle of radius about 10 /
                                    ' 0.02094, roughly 477 pixels.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) -= (1.2 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) -= (1.2 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                    ' Resetting to 3 rather than 0 makes the next tick 4, so the
                                    ' steady turn carries on without snapping back to PI.
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 3
                                End If
                            End If
                        End If
                        If (Kazu0 = 18) Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                    ' The launch heading for enemy 18 is 90 degrees, plus 135,
                                    ' minus 4.5 degrees for each unit of the three Rt1 values,
                                    ' converted to radians. With all three at 0 it is 225 degrees,
                                    ' up and to the left.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((Math.PI / 2) + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180)
                                End If

                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13) Then
                                    ' Ticks 4 to 13 add 9 degrees each, 90 in total, so the
                                    ' example heading of 225 reaches 315 by tick 13.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += (9 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                    ' From tick 14 the heading is pinned to PI, so the shot then
                                    ' flies straight left whatever angle the turn ended on.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                                End If

                                ' After this reset the next tick is 4, so the shot turns again
                                ' from PI through ten 9-degree steps to 270 degrees, then is
                                ' pinned back to PI at tick 14.
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 3
                                End If
                            End If
                        End If

                        If (Kazu0 = 19) Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                    ' Enemy 19 starts at 90 degrees, straight down on screen. The
                                    ' ten 9-degree steps bring it to exactly 180, so it bends
                                    ' smoothly into the leftward run that tick 14 fixes.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = (Math.PI / 2)
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += (9 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                                End If

                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 3
                                End If
                            End If
                        End If
                        If (Kazu0 = 20) Then
                            ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                    ' Enemy 20 mirrors enemy 19: it starts at 270 degrees,
                                    ' straight up, and subtracts 9 degrees per tick to reach 180
                                    ' at tick 13.
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = (1.5 * Math.PI)
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) -= (9 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14) And (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                                End If

                                If (ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                    ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 3
                                End If
                            End If
                        End If

                    End If

                    ' dx scales only the cosine and dy only the sine, so unequal axis speeds
                    ' stretch the path rather than just changing its pace.
                    ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) * (Math.Cos(ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) * (Math.Sin(ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ' Past the bounds (x -130 to 1410, y -60 to 780), the shot is parked at the
                    ' same point the Init routines use, stopped and marked free so Put can reuse
                    ' the slot.
                    If (ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130) Or (ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1410) Or (ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60) Or (ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= 780) Then

                        ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    ' The hit test runs after the bounds check in the same tick, on possibly
                    ' parked coordinates. The box spans x from Px+20 to Px+50 and y from Py+30 to
                    ' Py+70. A shot at (Px+35, Py+50) sets BonBon; one at Px+51 does not.
                    If (ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) > 0) Then
                        ' The test is skipped only when ch_Jiki1_1_Active is not 1 and
                        ' ch_Jiki1_1_BonBon is already nonzero.
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If


                End If
                Kazu1 += 1
            Loop Until Kazu1 > 19
            Kazu0 += 1
        Loop Until Kazu0 > ch_Teki1_1_MAX

    End Sub

    ''' <summary>
    ''' Draws active D shots onto the given bitmap, one group of enemy indices at a time, each group
    ''' with its own sprite. Nothing is drawn unless m_Back_No is 1 to 7, even though the Move
    ''' routine still advances shots then.
    ''' </summary>
    Sub DrawTeki1_1_D_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then

            Dim Kazu0 As Integer

            For Kazu0 = 3 To 6
                For Kazu1 = 0 To ch_Teki1_1_D_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        ' The sprite is rotated about the shot's center by 180 degrees plus the
                        ' heading, rounded to whole degrees by CInt. A shot heading left (PI) gets
                        ' 360, the unrotated image; a shot heading 225 degrees gets 405, an extra
                        ' 45 degrees.
                        mg.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        ' A fresh Graphics per shot keeps one shot's rotation from carrying over
                        ' to the next sprite. The Graphics and the matrix are both disposed before
                        ' the next slot.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        ' The destination rectangle is offset by half its size, so the 36 by 20
                        ' sprite is centered on (x, y), the same point the rotation pivots on. The
                        ' source rectangle takes the image's top-left 36 by 20 pixels.
                        g.DrawImage(PicZak1y_Val02.Image, New Rectangle(New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 18, ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 10), New Size(36, 20)), New Rectangle(New Point(0, 0), New Size(36, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

            For Kazu0 = 12 To 17
                For Kazu1 = 0 To ch_Teki1_1_D_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        mg.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        g.DrawImage(PicZak2y_Val02.Image, New Rectangle(New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 22, ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 12), New Size(44, 24)), New Rectangle(New Point(0, 0), New Size(44, 24)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

            For Kazu0 = 18 To 20
                For Kazu1 = 0 To ch_Teki1_1_D_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        mg.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        ' Enemy 18 uses its own 52 by 20 sprite, and enemies 19 and 20 share a 50
                        ' by 22 one. Each is again centered by half its width and height.
                        If (Kazu0 = 18) Then
                            g.DrawImage(PicSt2_Sfs0_2_Val00.Image, New Rectangle(New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 26, ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 10), New Size(52, 20)), New Rectangle(New Point(0, 0), New Size(52, 20)), GraphicsUnit.Pixel)
                        End If
                        If (Kazu0 = 19) Or (Kazu0 = 20) Then
                            g.DrawImage(PicSt2_Sfs0_0_Op0_0_Val01.Image, New Rectangle(New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 25, ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 11), New Size(50, 22)), New Rectangle(New Point(0, 0), New Size(50, 22)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

            ' Enemies 25 to 28 share a 46 by 20 sprite, drawn with the same rotate-about-center
            ' scheme.
            For Kazu0 = 25 To 28
                For Kazu1 = 0 To ch_Teki1_1_D_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        mg.RotateAt(CInt(180 + ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        g.DrawImage(PicSt2_Sfs1_0_Op0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) - 23, ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) - 10), New Size(46, 20)), New Rectangle(New Point(0, 0), New Size(46, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Returns every U slot of every enemy to the parked state: at (3830, 355), with zero speed,
    ''' heading and counters, and inactive. The per-enemy spawn counter is cleared too, so SetTeki
    ''' starts a fresh cycle.
    ''' </summary>
    Sub InitTeki1_1_U_V1_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX
                ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 0
        Next

    End Sub

    ''' <summary>
    ''' Arms one U shot for enemy Kazu0 in slot Kazu1, placed from the enemy's position in
    ''' ch_Teki1_1_Px and ch_Teki1_1_Py. An active slot is left alone, so a spawn that comes due
    ''' while that slot's previous shot is still in flight is dropped.
    ''' </summary>
    Sub PutTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        If (ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0) Then

            If (m_Back_No >= 1 And m_Back_No <= 7) Then
                If (Kazu0 >= 3) And (Kazu0 <= 6) Then
                    ' The launch point is 15 pixels out at 180 degrees from (Px - 2, Py - 2). That
                    ' gives x = Px - 17 and y of about Py - 2, since sin(PI) evaluates to roughly
                    ' 1e-16 rather than exactly 0.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15 - 17) + (15 * (Math.Cos(180 * Math.PI / 180)))
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15 - 17) + (15 * (Math.Sin(180 * Math.PI / 180)))

                    If (Kazu1 >= 0) And (Kazu1 <= 19) Then
                        ' Both axis speeds are 10, so the path is not stretched and the shot
                        ' covers 10 pixels per tick.
                        ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
                        ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
                    End If

                    If (Kazu1 >= 0) And (Kazu1 <= 19) Then
                        ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180
                    End If

                End If
                If (Kazu0 >= 12) And (Kazu0 <= 17) Then
                    ' Enemies 12 to 17 launch from a fixed offset, (Px - 12, Py - 7), with no
                    ' angular term.
                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = (ch_Teki1_1_Px(Kazu0) + 15 - 27)
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = (ch_Teki1_1_Py(Kazu0) + 15 - 22)

                    If (Kazu1 >= 0) And (Kazu1 <= 19) Then
                        ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
                        ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
                    End If

                    If (Kazu1 >= 0) And (Kazu1 <= 19) Then
                        ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = 180 * Math.PI / 180
                    End If

                End If
            End If

            ' These resets run for any enemy index once the slot is free. An index outside both
            ' groups, or a call while m_Back_No is outside 1 to 7, still activates the slot with
            ' the position and speed it already held, which after Init is parked and stopped.
            ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_U_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    ''' <summary>
    ''' Fires slot i when the enemy's counter equals 4 times i; for example, slot 3 fires at count
    ''' 12.
    ''' </summary>
    Sub SetPtn1Teki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = (i + 3 * i)) Then
            PutTeki1_1_U_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Fires slot i when the counter equals 5 times i; for example, slot 3 fires at count 15.
    ''' </summary>
    Sub SetPtn5Teki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)

        If (ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = (5 * i)) Then
            PutTeki1_1_U_V1_Val0_0_0(Kazu0, i)
        End If

    End Sub

    ''' <summary>
    ''' Each call advances enemy Kazu0's spawn counter. For enemies 3 to 6 and 12 to 17, it then
    ''' tests all 20 slots against that count.
    ''' </summary>
    Sub SetTeki1_1_U_V1_Val0_0_0(ByVal Kazu0 As Integer)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then

            ' The counter is incremented before the checks, so after a reset the first value
            ' tested is 1. One cycle runs counts 1 to 95 and arms slots 1 to 19 at counts 5, 10,
            ' and so on up to 95.
            ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) += 1

            If (Kazu0 >= 3) And (Kazu0 <= 6) Or (Kazu0 >= 12) And (Kazu0 <= 17) Then

                Dim i As Integer

                For i = 0 To 19
                    SetPtn5Teki1_1_U_V1_Val0_0_0(Kazu0, i)
                Next

                ' The wrap comes after the checks, so slot 19 still fires at count 95 before the
                ' counter returns to 0.
                If (ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) >= 95) Then
                    ch_Teki1_1_U_V1_Val0_0_0_cnt(Kazu0) = 0
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Advances every active U shot one tick, with the same loop shape, bounds check and hit test
    ''' as the D routine. Only enemies 3 to 6 and 12 to 17 are steered here.
    ''' </summary>
    Sub MoveTeki1_1_U_V1_Val0_0_0()
        Dim Kazu0 As Integer
        Dim Kazu1 As Integer
        Kazu0 = 0
        Do
            Kazu1 = 0
            Do
                If (ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then

                    If (m_Back_No >= 1 And m_Back_No <= 7) Then
                        If (Kazu0 >= 3) And (Kazu0 <= 6) Or (Kazu0 >= 12) And (Kazu0 <= 17) Then

                            ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If (Kazu1 >= 0 And Kazu1 <= 19) Then
                                If (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1) And (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3) Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
                                End If
                                If (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4) And (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13) Then
                                    ' Here the heading grows by 1.2 degrees per tick, so just past
                                    ' PI the sine is negative and the shot curves upward, the
                                    ' mirror of the D pattern. At Put's speed of 10, a full turn
                                    ' takes 300 ticks on a circle of radius about 477 pixels, so
                                    ' ticks 4 to 400 already cover more than one loop.
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) += (1.2 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14) And (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400) Then
                                    ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) += (1.2 * (Math.PI / 180))
                                End If
                                If (ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401) Then
                                    ' Restarting at 3 keeps the turn going, because the next tick
                                    ' is 4 and still inside the turning range.
                                    ch_Teki1_1_U_V1_Val0_0_0_drt(Kazu0, Kazu1) = 3
                                End If
                            End If
                        End If
                    End If

                    ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) * (Math.Cos(ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) * (Math.Sin(ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1)))
                    If (ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= -130) Or (ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1410) Or (ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= -60) Or (ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= 780) Then

                        ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) = 3830
                        ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) = 355
                        ch_Teki1_1_U_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 0

                    End If

                    If (ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) > 0) Then
                        If (ch_Jiki1_1_Active = 1) Or (ch_Jiki1_1_BonBon = 0) Then
                            If (ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 20) And (ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 50) Then
                                If (ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 30) And (ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 70) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If

                End If
                Kazu1 += 1
            Loop Until Kazu1 > 19
            Kazu0 += 1
        Loop Until Kazu0 > ch_Teki1_1_MAX

    End Sub

    ''' <summary>
    ''' Draws active U shots for enemies 3 to 6 and 12 to 17 with the same rotate-about-center
    ''' scheme as the D drawing, using 32 by 18 and 42 by 20 sprites.
    ''' </summary>
    Sub DrawTeki1_1_U_V1_Val0_0_0(ByVal CanvasWork As Bitmap)

        If (m_Back_No >= 1 And m_Back_No <= 7) Then

            Dim Kazu0 As Integer

            For Kazu0 = 3 To 6
                For Kazu1 = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        mg.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        g.DrawImage(PicZak1y_Val03.Image, New Rectangle(New Point(ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 16, ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 9), New Size(32, 18)), New Rectangle(New Point(0, 0), New Size(32, 18)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

            For Kazu0 = 12 To 17
                For Kazu1 = 0 To ch_Teki1_1_U_V1_Val0_0_0_MAX
                    If (ch_Teki1_1_U_V1_Val0_0_0_active(Kazu0, Kazu1) = 1) Then
                        Dim mg As New Drawing2D.Matrix
                        mg.RotateAt(CInt(180 + ch_Teki1_1_U_V1_Val0_0_0_dr(Kazu0, Kazu1) * 180 / Math.PI), New Point(ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1), ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1)))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = mg
                        g.DrawImage(PicZak2y_Val03.Image, New Rectangle(New Point(ch_Teki1_1_U_V1_Val0_0_0_x(Kazu0, Kazu1) - 21, ch_Teki1_1_U_V1_Val0_0_0_y(Kazu0, Kazu1) - 10), New Size(42, 20)), New Rectangle(New Point(0, 0), New Size(42, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mg.Dispose()
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Parks every V18_108_En slot at (3830, 360), five pixels lower than the U park point, clears
    ''' its fields and resets the per-enemy counter.
    ''' </summary>
    Sub InitTeki1_1_V18_108_En_Val0_0_0()

        For Kazu0 = 0 To ch_Teki1_1_MAX
            For Kazu1 = 0 To ch_Teki1_1_V18_108_En_Val0_0_0_MAX
                ch_Teki1_1_V18_108_En_Val0_0_0_x(Kazu0, Kazu1) = 3830
                ch_Teki1_1_V18_108_En_Val0_0_0_y(Kazu0, Kazu1) = 360
                ch_Teki1_1_V18_108_En_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_V18_108_En_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_V18_108_En_Val0_0_0_cnt(Kazu0) = 0
        Next

    End Sub

End Class
