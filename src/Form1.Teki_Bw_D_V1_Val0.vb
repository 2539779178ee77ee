' Runs pools of curving enemy shots, stored in two-dimensional arrays indexed by enemy number and
' shot slot, and advances them once per call of a Move routine. For the downward set, Init parks
' and clears every slot. SetTeki then steps a per-enemy counter and, through Set_Put1, asks
' PutTeki to place a shot beside its enemy with a start heading. MoveTeki steers each shot by its
' own tick counter, moves it, retires it once it leaves the screen box and tests it against the
' player. The upward set uses the same move, retire and hit pattern, and its draw routine renders
' enemy 18's shots rotated to their heading; steering and spawning happen only while m_Back_No is
' 1 to 7.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
#Region "デザイナで設定した変数"
#End Region
#Region "バック共有変数"
#End Region
#Region "自機1_1_共有変数"
#End Region
#Region "敵1_1_共有変数"
    ''' <summary>
    ''' Evaluates to 56, and every enemy loop runs from 0 to this value inclusive, so each per-enemy
    ''' array needs at least 57 rows.
    ''' </summary>
    Public Const ch_Teki1_1_MAX As Integer = 49 + 7
#End Region
#Region "敵1_1_ブロック共有変数"
    ''' <summary>
    ''' Evaluates to 23, and MoveTeki1_1_Bw_D_V1_Val0_0_0 uses it as the last tick of enemy 18's
    ''' fast turn, so changing it changes the length of that turn.
    ''' </summary>
    Public Const ch_Teki1_1_Bkf1_1_Hn1_1_MAX As Integer = 22 + 1
#Region "ブロック上右1_1_パーツ1_1_共有変数"
#End Region
#Region "ブロック下右1_1_パーツ1_1_共有変数"
#End Region
#End Region
    ''' <summary>
    ''' Advances every active upward shot by one tick. Only enemy 18's shots are steered, and only
    ''' in stages 1 to 7; any other active shot keeps its heading but still moves, retires and is
    ''' hit-tested.
    ''' </summary>
    Public Sub MoveTeki1_1_Bw_U_V1_Val2_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX
                If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If Kazu0 = 18 Then
                            'X軸ベクトル=Δ時間*角度
                            ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) += 1
                            ' At ticks 1 to 3 the heading is aimed from the enemy's Rt1_2 to Rt1_6
                            ' values, weighted -4, +4, -4, +4, -4 degrees; with all of them 0 the
                            ' heading is 0, moving right.
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) = (-4 * ch_Teki1_1_Rt1_2(Kazu0) + 4 * ch_Teki1_1_Rt1_3(Kazu0) - 4 * ch_Teki1_1_Rt1_4(Kazu0) + 4 * ch_Teki1_1_Rt1_5(Kazu0) - 4 * ch_Teki1_1_Rt1_6(Kazu0)) * Math.PI / 180.0
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 21 Then
                                ' Ticks 4 to 21 are 18 steps of -10 degrees, a half turn, so a
                                ' heading of 0 ends at -180 degrees and the shot moves left.
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) -= 10.0F * Math.PI / 180.0 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 22 And ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ' Ticks 22 to 400 keep bending the shot slowly at 0.5 degree per
                                ' tick, about 189 degrees over those 379 ticks.
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) -= 0.5F * Math.PI / 180.0 'Δ角度
                            End If
                            ' Resetting to 0 makes the next call tick 1, which re-aims the shot
                            ' from the Rt values and repeats the turn.
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    'X軸移動=X軸移動+Δ時間*角度
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1))
                    'Y軸移動=Y軸移動+Δ時間*角度
                    ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1))
                    ' A shot that leaves the box -60 < x < 1340, -600 < y < 1320 is parked at
                    ' (3830, 355) with zero speed, and its slot is freed for a later spawn.
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) = 2560 + 1270
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) = -600 + 955
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Hit test against the player: the test runs only when the player is active or
                    ' BonBon is still 0, and the shot must lie within x Px+30 to Px+70 and y Py+20
                    ' to Py+40. A hit only sets ch_Jiki1_1_BonBon to 1 and does not remove the
                    ' shot.
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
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
    ''' Draws enemy 18's active upward shots onto CanvasWork, only in stages 1 to 7. A new Graphics
    ''' and Matrix are created and disposed for each shot.
    ''' </summary>
    Public Sub DrawTeki1_1_Bw_U_V1_Val2_0_0(ByVal CanvasWork As Bitmap)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            For Kazu0 As Integer = 18 To 18
                For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX
                    If ch_Teki1_1_Bw_U_V1_Val2_0_0_active(Kazu0, Kazu1) = 1 Then
                        'マトリックスの作成
                        Dim mtx As New System.Drawing.Drawing2D.Matrix
                        ' Rotates by 180 degrees plus the heading about the shot's position, and
                        ' CInt rounds the angle to a whole degree; for example, a heading of -180
                        ' degrees gives 0, so the sprite is drawn unrotated.
                        mtx.RotateAt(CInt(180 + ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(Kazu0, Kazu1) * 180.0F / Math.PI), New Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1)), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1))))

                        '作画先のPictureBox1のGraphicsオブジェクトを取得
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        '座標変換行列を設定する
                        g.Transform = mtx
                        ' Copies the 54 by 20 top-left area of the image into a box from x-27 to
                        ' x+27 and from y-10 to y+10, so the sprite is centred on the shot before
                        ' rotation.
                        g.DrawImage(PicSt2_Sfs0_8_Val00.Image, New Rectangle(New Point(CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_x(Kazu0, Kazu1) - 27), CInt(ch_Teki1_1_Bw_U_V1_Val2_0_0_y(Kazu0, Kazu1) - 30 + 20)), New Size(54, 20)), New Rectangle(New Point(0, 0), New Size(54, 20)), GraphicsUnit.Pixel)
                        g.Dispose()
                        mtx.Dispose()
                    End If
                Next
            Next
        End If
    End Sub
    ''' <summary>
    ''' Puts every slot of every enemy into the parked state at (3830, 355), zeroes its motion,
    ''' timers and flags, marks it inactive, and zeroes each enemy's spawn counter so SetTeki starts
    ''' counting from 0.
    ''' </summary>
    Public Sub InitTeki1_1_Bw_D_V1_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 2560 + 1270
                ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = -600 + 955
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
                ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
            Next
            ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
        Next
    End Sub
    ''' <summary>
    ''' Spawns slot Kazu1 for enemy Kazu0 only when that slot is free, so a shot still in flight
    ''' takes no part in that burst. Position, speed and heading are set only for the listed enemy
    ''' numbers in stages 1 to 7. Otherwise the slot keeps its parked values with zero speed, and
    ''' because x 3830 is past 1340 the next move retires it.
    ''' </summary>
    Public Sub PutTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 3 And Kazu0 <= 6 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 20
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 20
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ' This heading of 0 is replaced with 30 degrees at tick 1 of the move routine,
                    ' before the shot first moves.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0F * Math.PI / 180.0
                End If
                If Kazu0 >= 12 And Kazu0 <= 17 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 25
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 25
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 0.0F * Math.PI / 180.0
                End If
                If Kazu0 = 18 Then
                    ' The shot starts on a circle of radius 120 around (Px+30, Py-12), at an angle
                    ' of 165 degrees minus 4.5 times the sum of Rt1_3 to Rt1_5; the 0 *
                    ' ch_Teki1_1_MAX term adds nothing. With those values all 0, cos 165 is about
                    ' -0.966 and sin 165 about 0.259, so the shot starts near (Px-86, Py+19).
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 105 + 120 * Math.Cos(30.0F * Math.PI / 180.0 + (135 + (0 * ch_Teki1_1_MAX) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180.0) '半径*cos
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 18 + 120 * Math.Sin(30.0F * Math.PI / 180.0 + (135 + (0 * ch_Teki1_1_MAX) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180.0) '半径*sin
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ' The heading equals the spawn angle, so the shot leaves the circle moving
                    ' radially outward.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 30.0F * Math.PI / 180.0 + (135 + (0 * ch_Teki1_1_MAX) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180.0
                End If
                If Kazu0 = 20 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 140
                    ' ch_Teki1_1_MAX adds 56 here, which places the shot at (Px+85, Py+43).
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 13 + ch_Teki1_1_MAX
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 12
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = (0.0F + 0 * ch_Teki1_1_MAX) * Math.PI / 180.0F
                End If
                If Kazu0 = 24 Then
                    ' The offsets add up to Px+113 and Py+158.
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 65 + 45 + 61 - 113 + 260
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 51 + 52 + 44 + 21 + 20
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 40.0F * Math.PI / 180.0F
                End If
                If Kazu0 = 26 Or Kazu0 = 28 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 + 60
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 80
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 13
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 40.0F * Math.PI / 180.0F
                End If
            End If
            ' These resets run whenever the slot was free, whichever branch above matched, so the
            ' tick counter always restarts and the slot always becomes active.
            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Fires slot ie1 when the spawn counter equals 5 + 5 * ie1: slot 0 at 5, slot 1 at 10, and so
    ''' on up to slot 19 at 100.
    ''' </summary>
    Public Sub Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
        If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_Bw_D_V1_Val0_0_0(Kazu0, ie1)
        End If
    End Sub
    ''' <summary>
    ''' For the listed enemies in stages 1 to 7, steps the enemy's counter and offers each of slots
    ''' 0 to 19 a chance to spawn, which gives a burst of up to 20 shots 5 calls apart.
    ''' </summary>
    Public Sub SetTeki1_1_Bw_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If (Kazu0 >= 3 And Kazu0 <= 6) Or (Kazu0 >= 12 And Kazu0 <= 18) Or Kazu0 = 20 Or Kazu0 = 24 Or Kazu0 = 26 Or Kazu0 = 28 Then
                ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) += 1
                For Kazu1 As Integer = 0 To 19
                    Set_Put1_Teki1_1_Bw_D_V1_Val0_0_0(Kazu0, Kazu1)
                Next
                ' The counter runs from 1 to 200 and then wraps to 0, so a burst repeats every 200
                ' calls, with no spawns while the counter is 101 to 200.
                If ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Advances every active downward shot by one tick and, in stages 1 to 7, steers it by enemy
    ''' group. Each group sets a start heading for ticks 1 to 3, turns fast, bends slowly up to tick
    ''' 400 and starts over after tick 401.
    ''' </summary>
    Public Sub MoveTeki1_1_Bw_D_V1_Val0_0_0()
        For Kazu0 As Integer = 0 To ch_Teki1_1_MAX
            For Kazu1 As Integer = 0 To ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX
                If ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Enemies 3 to 6 and 12 to 17 start at 30 degrees at ticks 1 to 3; 15
                        ' ticks of +10 degrees then bring them to 180 degrees, moving left, at
                        ' tick 18, followed by +0.4 degree per tick.
                        If (Kazu0 >= 3 And Kazu0 <= 6) Or (Kazu0 >= 12 And Kazu0 <= 17) Then
                            'X軸ベクトル=Δ時間*角度
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 30.0F * Math.PI / 180.0F
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 18 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 10.0F * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 19 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.4 * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If Kazu0 = 18 Then
                            'X軸ベクトル=Δ時間*角度
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ' Enemy 18 is re-aimed along its spawn angle and then turns +7.5
                                ' degrees per tick for ticks 4 to 23, which is 20 ticks and 150
                                ' degrees; with zero Rt values the heading goes from 165 to 315
                                ' degrees, up and to the right on screen.
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 30.0F * Math.PI / 180.0 + (135 + (0 * ch_Teki1_1_MAX) - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180.0
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 7.5F * Math.PI / 180.0F 'Δ角度
                            End If
                            ' The slow phase starts at tick 24, right after the fast turn ends at
                            ' ch_Teki1_1_Bkf1_1_Hn1_1_MAX (23); raising that constant would
                            ' overlap the two ranges, and both steps would then apply on the same
                            ' ticks.
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 24 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.5F * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If Kazu0 = 20 Then
                            'X軸ベクトル=Δ時間*角度
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            ' Enemy 20 starts at 30 degrees; 10 ticks of +15 degrees reach 180
                            ' degrees at tick 13, followed by +0.5 degree per tick.
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 30.0F * Math.PI / 180.0F
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 13 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 15.0F * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 14 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.5F * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                        If Kazu0 = 24 Or Kazu0 = 26 Or Kazu0 = 28 Then
                            'X軸ベクトル=Δ時間*角度
                            ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) += 1
                            ' Enemies 24, 26 and 28 start at 40 degrees; 14 ticks of +10 degrees
                            ' reach 180 degrees at tick 17, followed by +0.4 degree per tick.
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 1 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 3 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 40.0F * Math.PI / 180.0F
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 4 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 17 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 10.0F * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 18 And ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) <= 400 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1) += 0.4 * Math.PI / 180.0F 'Δ角度
                            End If
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) >= 401 Then
                                ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
                            End If
                        End If
                    End If
                    'X軸移動=X軸移動+Δ時間*角度
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) * Math.Cos(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    'Y軸移動=Y軸移動+Δ時間*角度
                    ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) += ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) * Math.Sin(ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(Kazu0, Kazu1))
                    ' Uses the same retire box and parking point as the upward shots. dr and drt
                    ' are left as they are, and PutTeki restarts drt at 0 on the next spawn.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= -60 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= 1340 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= -600 Or ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= 1320 Then
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) = 2560 + 1270
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) = -600 + 955
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 0
                        ch_Teki1_1_Bw_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0
                    End If
                    ' Uses the same player hit box as the upward shots, x Px+30 to Px+70 and y
                    ' Py+20 to Py+40, and a hit only sets BonBon.
                    If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_Bw_D_V1_Val0_0_0_x(Kazu0, Kazu1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_Bw_D_V1_Val0_0_0_y(Kazu0, Kazu1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        Next
    End Sub
End Class
