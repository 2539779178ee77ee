' Moves and draws the first ship's homing shot fragments, its burst particles, its spinning side
' blade and the pickup items that enemies drop. Move routines step state in two- and
' three-dimensional arrays indexed by enemy, shot or slot. Display routines draw that state onto
' the CanvasWork bitmap they are given. Init routines park every slot at a far off-screen point
' and clear its flags, so they must run before the matching Move routine. Spawning is driven by
' shared counters: the ship's ch_Jiki1_1_BonBon_Cnt starts particles and the blade, and an enemy's
' ch_Teki1_1_BonBon_Cnt starts its items.
Imports System.Drawing.Drawing2D


Partial Public Class Form1
    Inherits Form

#Region "自機１の通常バカ撃ち弾:ch_Jiki1_1_Stb1_1_Shot1_1"

    ''' <summary>
    ''' Advances every shot fragment, indexed by enemy i, shot j and fragment k, by one frame. A
    ''' slot starts only when it is inactive and the (j, i) flag is 1; it then moves by its fixed
    ''' step until it leaves the screen.
    ''' </summary>
    Public Sub MoveJiki1_1_Stb1_1_Shot1_1()

        ' The lock flag is indexed as (j, i), the reverse of the fragment arrays' (i, j) order.
        For i As Integer = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                For k As Integer = 0 To ch_Jiki1_1_Stb1_1_Shot1_1_MAX
                    'ロックとバカ撃ちの両方がONのときの通常弾が飛んできてる場合
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0 And
                   ch_Jiki1_1_Shot1_1_Stb(j, i) = 1 Then
                        '敵自機への誘導
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = ch_Teki1_1_Px(i) + 15
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = ch_Teki1_1_Py(i) + 15
                        'バカ撃ち用誘導先指定(X)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = Rnd.Next(20) - Rnd.Next(20) - 4
                        'バカ撃ち用誘導先指定(Y)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = Rnd.Next(20) - Rnd.Next(20) - 4
                        ' Every inactive k under the same (i, j) passes the check in this same
                        ' pass, so all fragments of one lock launch together from the enemy's
                        ' position plus 15.
                        ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1
                        ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(i, j, k) = 0
                    End If
                    If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
                        '自機１の敵に対するロックしてたバカ撃ち通常弾の移動（誘導）
                        '移動
                        ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k)
                        ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) += ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k)
                        '減少規制
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dx(i, j, k) = 20
                        End If
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) >= -4 And ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) <= 0 Then
                            ch_Jiki1_1_Stb1_1_Shot1_1_Dy(i, j, k) = 20
                        End If
                        '画面外なら初期化
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) <= -100 Or
                       ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) >= 1380 Or
                       ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) <= -100 Or
                       ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) >= 820 Then
                            ' Parking the fragment and clearing the (j, i) flag means the other k
                            ' slots of this lock cannot relaunch until something sets the flag to
                            ' 1 again, even while some of them are still flying.
                            ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) = -2550
                            ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) = -3550
                            ch_Jiki1_1_Shot1_1_Stb(j, i) = 0
                            ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 0
                        End If
                    End If
                Next k
            Next j
        Next i

    End Sub

#End Region

#Region "自機のショットの表示（ch_Jiki1_Stb1_Shot1_1_1_Px/Py使用）"

    ''' <summary>
    ''' Draws each active fragment only while m_Teki_Bakuen_On is 1. Fragment k takes the k-th 8x8
    ''' cell of the strip, so each k has its own sprite.
    ''' </summary>
    Public Sub DisplayJiki1_1_Shot1_1_1_Stb1_1_1(CanvasWork As Bitmap)

        If m_Teki_Bakuen_On = 1 Then
            Using g As Graphics = Graphics.FromImage(CanvasWork)
            'ショットの表示（自機２～自機３は画面最後尾）
            '自機１（自機１　自機２　自機３）中倍率（1.0 1.5 2.0）小キズ 表示
            For i As Integer = 0 To ch_Teki1_1_MAX
                For j As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
                    For k = 0 To ch_Jiki1_1_Stb1_1_Shot1_1_MAX
                        If ch_Jiki1_1_Stb1_1_Shot1_1_Active(i, j, k) = 1 Then
                            ' The size shrinks by 2 per k and the corner offset is k - 8, which is
                            ' half the size, so every fragment stays centred on its point. For k =
                            ' 3 the sprite is 10x10 at Px - 5, Py - 5.
                            g.DrawImage(
                            PicHahenen_0_7.Image, New Rectangle(
                            New Point(ch_Jiki1_1_Stb1_1_Shot1_1_Px(i, j, k) + (k * 1) - 8,
                                      ch_Jiki1_1_Stb1_1_Shot1_1_Py(i, j, k) + (k * 1) - 8),
                            New Size(16 - (k * 2), 16 - (k * 2))),
                            New Rectangle(New Point(8 * k, 0), New Size(8, 8)), GraphicsUnit.Pixel)
                        End If
                    Next k
                Next j
            Next i
            End Using
        End If

    End Sub

#End Region

#Region "自機１の撃破爆発①:ch_Jiki1_1_Bakuhatuen1_1_0"

    ''' <summary>
    ''' Parks every particle slot at (-2550, -3550), clears its motion, spin and active flag, and
    ''' zeroes the shared counter.
    ''' </summary>
    Public Sub InitJiki1_1_Bakuhatuen1_1_0()

        For i As Integer = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
            ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
            ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) = 0
            ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
        Next i
        ch_Jiki1_1_Bakuhatuen1_1_0_cnt = 0

    End Sub

    ''' <summary>
    ''' Steps every burst particle one frame. Free slots spawn near the ship only while the ship's
    ''' count is from 10 to 40. Active slots spin in a cycle and travel at a speed that grows over
    ''' that cycle. A new Random is made on each call.
    ''' </summary>
    Public Sub MoveJiki1_1_Bakuhatuen1_1_0()
        'ch_Jiki1_Bakuhatuen1_1_0
        Dim Rnd As New Random()
        For i As Integer = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            'チェインが10~40のボンボン時間中
            If ch_Jiki1_1_BonBon_Cnt >= 10 And ch_Jiki1_1_BonBon_Cnt <= 40 Then
                ' While the count is 10 to 40 and the ship is active, every free particle
                ' respawns at Px + 60, Py + 25, so particles stream out continuously until the
                ' window closes.
                If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0 And ch_Jiki1_1_Active >= 1 Then
                    '爆発①(ch_Jiki1_Bakuhatuen1_1_0(ポインタ)は0~79)
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = ch_Jiki1_1_Px + 60
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = ch_Jiki1_1_Py + 25
                    ' With M = ch_Teki1_1_Bakuhatuen1_1_0_MAX, dx ranges from 8 to 2(M - 1) + 8,
                    ' so it is never zero at spawn.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) +
                                                      Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) + 8
                    ' dy ranges from -(M - 1) - 8 to (M - 1) - 8. It comes out zero only when the
                    ' first draw exceeds the second by exactly 8.
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) -
                                                      Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - 8
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1
                End If
            End If
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
                'ch_Jiki1_Bakuhatuen1_1_0_drt
                ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) += 1
                If i >= 0 And i <= 63 Then
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 1 And
                   ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) <= 180 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) += 18 * Math.PI / 180
                    End If
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = 0
                    End If
                End If
                ' Slots in this upper range turn by the same amount in the opposite direction, so
                ' the two groups spiral against each other.
                If i >= ch_Teki1_1_Bakuhatuen1_1_0_MAX And i <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 1 And
                   ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) <= 180 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_dr(i) -= 18 * Math.PI / 180
                    End If
                    If ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) >= 181 Then
                        ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) = 0
                    End If
                End If
                '移動
                ch_Jiki1_1_Bakuhatuen1_1_0_x(i) +=
                CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) + Rnd.Next(20) - Rnd.Next(20)) *
                Math.Cos(ch_Jiki1_1_Bakuhatuen1_1_0_dr(i)))
                ' As on the x line above, the step is (d + drt + jitter) times the cosine or sine
                ' of dr, and CInt rounds it. Speed therefore rises with drt across the cycle: with
                ' dx = 10 and drt = 50, the base is 60 before the jitter of -19 to 19.
                ch_Jiki1_1_Bakuhatuen1_1_0_y(i) +=
                    CInt((ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) + ch_Jiki1_1_Bakuhatuen1_1_0_drt(i) + Rnd.Next(20) - Rnd.Next(20)) *
                Math.Sin(ch_Jiki1_1_Bakuhatuen1_1_0_dr(i)))

                ' This runs after the move, so a zero speed costs one still frame and is then
                ' replaced by -20. Only dy can start at zero.
                If ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dx(i) = -20
                End If
                If ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = 0 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_dy(i) = -20
                End If

                ' A particle that leaves the screen is parked and freed. While the count window is
                ' still open, it respawns on the next call.
                If ch_Jiki1_1_Bakuhatuen1_1_0_x(i) <= -100 Or
               ch_Jiki1_1_Bakuhatuen1_1_0_x(i) >= 1380 Or
               ch_Jiki1_1_Bakuhatuen1_1_0_y(i) <= -100 Or
               ch_Jiki1_1_Bakuhatuen1_1_0_y(i) >= 820 Then
                    ch_Jiki1_1_Bakuhatuen1_1_0_x(i) = -2550
                    ch_Jiki1_1_Bakuhatuen1_1_0_y(i) = -3550
                    ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 0
                End If
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Draws active particles whose bonbon flag is 0, and only when m_Back_No is 1 or more. The
    ''' index band picks the frame in the 80-pixel-wide strip and the drawn size, so particle size
    ''' depends on the slot index, not on time.
    ''' </summary>
    Public Sub DisplayJiki1_1_Bakuhatuen1_1_0(CanvasWork As Bitmap)
        Using g As Graphics = Graphics.FromImage(CanvasWork)

        'ch_Jiki1_Bakuhatuen1_1_0
        For i As Integer = 0 To ch_Jiki1_1_Bakuhatuen1_1_0_MAX
            If ch_Jiki1_1_Bakuhatuen1_1_0_active(i) = 1 Then
                If ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(i) = 0 Then
                    If m_Back_No >= 1 Then
                        'ch_Jiki1_Bakuhatuen1_1_0(ポインタ)は0~95
                        If i >= 0 And i <= 15 Then
                            ' Each band centres its sprite by subtracting half the drawn size. For
                            ' i = 20 the 40x40 sprite is drawn at x - 20, y - 20 from the frame
                            ' starting at pixel 160.
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10 + 0 + 0),
                                 New Size(20 - 0 - 0, 20 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 1, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 16 And i <= 31 Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20 + 0 + 0),
                                 New Size(40 - 0 - 0, 40 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 2, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 32 And i <= 47 Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30 + 0 + 0),
                                 New Size(60 - 0 - 0, 60 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 3, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 48 And i <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40 + 0 + 0),
                                 New Size(80 - 0 - 0, 80 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 5, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 65 And i <= 79 Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 10 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 10 + 0 + 0),
                                 New Size(20 - 0 - 0, 20 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 1, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 80 And i <= 96 Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 20 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 20 + 0 + 0),
                                 New Size(40 - 0 - 0, 40 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 2, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 97 And i <= 109 Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 30 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 30 + 0 + 0),
                                 New Size(60 - 0 - 0, 60 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 3, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                        If i >= 110 And i <= ch_Jiki1_1_Bakuhatuen1_1_0_MAX Then
                            g.DrawImage(PicZbak5bb.Image,
                                                         New Rectangle(
                                 New Point(ch_Jiki1_1_Bakuhatuen1_1_0_x(i) - 40 + 0 + 0,
                                           ch_Jiki1_1_Bakuhatuen1_1_0_y(i) - 40 + 0 + 0),
                                 New Size(80 - 0 - 0, 80 - 0 - 0)),
                                 New Rectangle(
                                 New Point(80 * 5, 0),
                                 New Size(80, 80)), GraphicsUnit.Pixel)
                        End If
                    End If
                End If
            End If
        Next i

        End Using
    End Sub

#End Region

#Region "自機１の横回転刃連射眼⑫（連射無し）:Jiki1_3_Blade1_1_12_1（BNO連射）"

    ''' <summary>
    ''' Draws the ship's blade in three phases set by ch_Jiki1_1_BonBon_Cnt: it grows, spins, then
    ''' shrinks. Every phase is anchored at (Px + 120, Py + 30). Kakudo is the degrees turned per
    ''' count step.
    ''' </summary>
    Public Sub Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork As Bitmap, Img As Image, Kakudo As Integer)

        If ch_Jiki1_1_BonBon_Cnt >= 1 And ch_Jiki1_1_BonBon_Cnt <= 10 Then
            'ボンボンの場合
            Using g As Graphics = Graphics.FromImage(CanvasWork)
            ' In the growth phase the size is 42 x 10 per step above 1, and the top rises 5 per
            ' step, so the sprite stays vertically centred on Py + 30. At count 1 the size is
            ' zero; at count 10 it is 378x90 with its top at Py + 25.
            g.DrawImage(Img,
                                                     New Rectangle(
                                                     New Point(ch_Jiki1_1_Px + 120,
                                                               ch_Jiki1_1_Py + 30 - (5 * (ch_Jiki1_1_BonBon_Cnt - 1))),
                                                     New Size(42 * (ch_Jiki1_1_BonBon_Cnt - 1),
                                                              10 * (ch_Jiki1_1_BonBon_Cnt - 1))),
                                                     New Rectangle(New Point(0, 0), New Size(420, 100)),
                                                     GraphicsUnit.Pixel)
            End Using
        End If
        If ch_Jiki1_1_BonBon_Cnt >= 11 And ch_Jiki1_1_BonBon_Cnt <= 31 Then
            'ボンボン時間中
            ' 角度をつけて描画
            Dim gContext1_1 As Graphics
            Dim GrMat1_1 As New Matrix
            ' Matrix.RotateAt takes degrees. The angle is 0 at count 11 and Kakudo x 20 at count
            ' 31, so the steps of 18, 36 and 54 end after one, two and three full turns, back at
            ' the starting angle.
            GrMat1_1.RotateAt(Kakudo * (ch_Jiki1_1_BonBon_Cnt - 11), New Point(ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 30))

            gContext1_1 = Graphics.FromImage(CanvasWork)
            gContext1_1.Transform = GrMat1_1
            gContext1_1.DrawImage(Img,
                                 New Rectangle(
                                     New Point(ch_Jiki1_1_Px + 120,
                                               ch_Jiki1_1_Py + 30 - 50),
                                     New Size(420, 100)),
                                     New Rectangle(New Point(0, 0), New Size(420, 100)),
                                                     GraphicsUnit.Pixel)
            gContext1_1.Dispose()
            GrMat1_1.Dispose()
            '回転し終わり
        End If
        ' In the shrink phase the sizes run backward from 420x100 at count 31 to zero at count 41.
        ' The top moves down 5 per step to keep the sprite centred on Py + 30.
        If ch_Jiki1_1_BonBon_Cnt >= 31 And ch_Jiki1_1_BonBon_Cnt <= 41 Then
            'ボンボンの場合
            Using g As Graphics = Graphics.FromImage(CanvasWork)
            g.DrawImage(Img,
                                                     New Rectangle(
                                                     New Point(ch_Jiki1_1_Px + 120,
                                                               ch_Jiki1_1_Py + 30 - 50 + (5 * (ch_Jiki1_1_BonBon_Cnt - 31))),
                                                     New Size(420 - (42 * (ch_Jiki1_1_BonBon_Cnt - 31)),
                                                    100 - (10 * (ch_Jiki1_1_BonBon_Cnt - 31)))),
                                                     New Rectangle(New Point(0, 0), New Size(420, 100)),
                                                     GraphicsUnit.Pixel)
            End Using
        End If

    End Sub

    ''' <summary>
    ''' Chooses the blade image and spin step by m_Jiki_No, so ships 1, 2 and 3 spin one, two or
    ''' three turns. It draws nothing while m_Muteki_On is not 0 or when m_Jiki_No is outside 1 to
    ''' 3.
    ''' </summary>
    Public Sub DisplayJiki1_1_BladeCircle1_1_1(CanvasWork As Bitmap)

        '自機（自機１　自機２　自機３）横長の刃(1_1(1_2,1_3)ptn_Blade)0~10　通常表示
        If m_Muteki_On = 0 Then
            If m_Jiki_No = 1 Then
                '１機中倍率自機１横回転刃１，中(1.5)
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_1_Bld1_1_1.Image, 18)
            End If
            If m_Jiki_No = 2 Then
                '２機中倍率自機２横回転刃１，中(1.5)
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_2_Bld1_1_1.Image, 36)
            End If
            If m_Jiki_No = 3 Then
                '３機中倍率自機３横回転刃１，中(1.5)
                Draw_Ptn_Jiki1_1_BladeCircle1_1_1(CanvasWork, PicJiki1_3_Bld1_1_1.Image, 54)
            End If
        End If

    End Sub

#End Region

#Region "アイテム１(ch_Item1_1)"
    ' MoveItem1_1(ch_Item1_1_Active, ch_Item1_1_Active2)で動作
    ' ch_Item1_1_Active = 1 敵にショット命中
    ' ch_Item1_1_Active2 = 1 自機接触
    '自機１中倍率アイテム１
    '自機１の中倍率衝突時のスコア(ch_Item1_1_Bakuhatuen1_1_0)

    Public Sub InitItem1_1()

        ' Parks every item slot at (-5550, 5550), clears its motion, counters and both flags, and
        ' resets the shared speed bonus.
        For i = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Item1_1_MAX
                ch_Item1_1_x(i, j) = -5550
                ch_Item1_1_y(i, j) = 5550
                ch_Item1_1_dx(i, j) = 0
                ch_Item1_1_dy(i, j) = 0
                ch_Item1_1_cnt1_1(i, j) = 0
                ch_Item1_1_cn1_1(i, j) = 0
                ch_Item1_1_drt1_1(i, j) = 0
                ch_Item1_1_dr1_1(i, j) = 0

                ch_Item1_1_acnt(i, j) = 0
                ch_Item1_1_acn(i, j) = 0
                ch_Item1_1_Active(i, j) = 0
                ch_Item1_1_Active2(i, j) = 0
            Next j
        Next i
        ch_Item1_1_Jiki1_1_Speed = 0

    End Sub

    ''' <summary>
    ''' Runs the item lifecycle for each enemy i and slot j. An item spawns at an enemy, homes
    ''' toward the ship in a repeating 120-frame cycle, and is picked up when its centre enters the
    ''' ship box. A 20-frame pickup then adds score and may raise the speed bonus.
    ''' </summary>
    Public Sub MoveItem1_1()

        '中倍率アプデのアニメ
        For i = 0 To ch_Teki1_1_MAX
            For j As Integer = 0 To ch_Item1_1_MAX
                If m_Item_Level = 5 Then
                    ' Spawning needs item level 5, items switched on and the enemy's count at
                    ' exactly 18. Every free slot of that enemy spawns in the same frame.
                    If ch_Item1_1_Active(i, j) = 0 And
                        ch_Teki1_1_BonBon_Cnt(i) = 18 And
                        m_Itemu_On = 1 Then
                        ch_Item1_1_x(i, j) = ch_Teki1_1_Px(i) + -1
                        ch_Item1_1_y(i, j) = ch_Teki1_1_Py(i) + 7
                        ch_Item1_1_dx(i, j) = 0
                        ch_Item1_1_dy(i, j) = 0
                        ch_Item1_1_cnt1_1(i, j) = 0
                        ch_Item1_1_cn1_1(i, j) = 0
                        ch_Item1_1_drt1_1(i, j) = 0
                        ' An angle of pi points left. Slots above 8 keep it until the homing phase
                        ' starts at frame 16.
                        ch_Item1_1_dr1_1(i, j) = Math.PI
                        ch_Item1_1_acnt(i, j) = 0
                        ch_Item1_1_acn(i, j) = 0
                        ch_Item1_1_Active2(i, j) = 0
                        ch_Item1_1_Active(i, j) = 1
                    End If
                End If
                If ch_Item1_1_Active(i, j) = 1 Then
                    'ch_Item1_1_drt1_1(i, j)
                    ch_Item1_1_drt1_1(i, j) += 1
                    ' Frames 1 to 15 are the fan phase. Slots 0 to 8 take the homing angle plus a
                    ' per-slot offset, so they spread out around the line to the ship.
                    If ch_Item1_1_drt1_1(i, j) >= 1 And
                        ch_Item1_1_drt1_1(i, j) <= 15 Then
                        'ちょっと左に移動
                        '敵
                        If i >= 0 And i <= ch_Teki1_1_MAX Then
                            ch_Item1_1_dx(i, j) = 8 + m_Back_No
                            ch_Item1_1_dy(i, j) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(i, j) = 8
                            ch_Item1_1_dy(i, j) = 8
                        End If

                        If j >= 0 And j <= 8 Then
                            If m_Back_No = 1 Or
                           m_Back_No = 3 Or
                           m_Back_No = 5 Or
                           m_Back_No = 7 Then
                                ' atan2 of item centre (x + 16, y + 8) minus ship point (Px + 25,
                                ' Py + 30), plus pi, points from the item to the ship. Odd
                                ' backgrounds add 20j - 80 degrees, which spans -80 to 80; even
                                ' backgrounds add 40j - 160, which spans -160 to 160. Slot 4 gets
                                ' no offset in both cases.
                                ch_Item1_1_dr1_1(i, j) =
                                20 * j * Math.PI / 180 - (80 * Math.PI / 180) + Math.PI +
                                Math.Atan2(ch_Item1_1_y(i, j) + 8 - (ch_Jiki1_1_Py + 30),
                                           ch_Item1_1_x(i, j) + 16 - (ch_Jiki1_1_Px + 25))
                            End If
                            If m_Back_No = 2 Or
                           m_Back_No = 4 Or
                           m_Back_No = 6 Or
                           m_Back_No = 8 Then
                                ch_Item1_1_dr1_1(i, j) =
                                40 * j * Math.PI / 180 - (160 * Math.PI / 180) + Math.PI +
                                Math.Atan2(ch_Item1_1_y(i, j) + 8 - (ch_Jiki1_1_Py + 30),
                                           ch_Item1_1_x(i, j) + 16 - (ch_Jiki1_1_Px + 25))
                            End If
                        End If

                    End If
                    If ch_Item1_1_drt1_1(i, j) >= 16 And
                       ch_Item1_1_drt1_1(i, j) <= 120 Then
                        '敵
                        If i >= 0 And i <= 55 Then
                            ch_Item1_1_dx(i, j) = 8 + m_Back_No
                            ch_Item1_1_dy(i, j) = 8 + m_Back_No
                        Else
                            ch_Item1_1_dx(i, j) = 8
                            ch_Item1_1_dy(i, j) = 8
                        End If

                        ' Frames 16 to 120 home straight at the ship with no offset. Enemies 0 to
                        ' 55 move at 8 + m_Back_No, the others at 8.
                        ch_Item1_1_dr1_1(i, j) = Math.PI +
                            Math.Atan2(ch_Item1_1_y(i, j) + 8 - (ch_Jiki1_1_Py + 30),
                                       ch_Item1_1_x(i, j) + 16 - (ch_Jiki1_1_Px + 25))
                    End If
                    If ch_Item1_1_drt1_1(i, j) >= 121 Then
                        ' The reset to 0 makes the next frame count 1 again, so the fan phase
                        ' repeats every 121 frames while the item lives.
                        ch_Item1_1_drt1_1(i, j) = 0
                    End If

                    ' dx and dy are speeds along the angle dr1_1, not screen offsets. The move is
                    ' skipped during contact, so the item stays put.
                    If ch_Item1_1_Active2(i, j) <> 1 Then
                        ch_Item1_1_x(i, j) += ch_Item1_1_dx(i, j) * Math.Cos(ch_Item1_1_dr1_1(i, j))
                        ch_Item1_1_y(i, j) += ch_Item1_1_dy(i, j) * Math.Sin(ch_Item1_1_dr1_1(i, j))
                    End If

                End If
                '自機１にアイテム１がヒットした
                If ch_Item1_1_Active2(i, j) = 1 Then
                    ' While in contact, the item's speed is zeroed and cnt1_1 counts up to 21.
                    ' cn1_1 rises by 2 for 10 frames and then falls by 4 for 10 frames, ending 20
                    ' below where it began.
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    'ch_Item1_1_cnt1_1
                    If ch_Item1_1_cnt1_1(i, j) >= 0 And
                    ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cnt1_1(i, j) += 1
                    End If

                    If ch_Item1_1_cnt1_1(i, j) >= 1 And
                       ch_Item1_1_cnt1_1(i, j) <= 10 Then
                        ch_Item1_1_cn1_1(i, j) += 2
                    End If
                    If ch_Item1_1_cnt1_1(i, j) >= 11 And
                       ch_Item1_1_cnt1_1(i, j) <= 20 Then
                        ch_Item1_1_cn1_1(i, j) -= 4
                    End If

                    ' The counter reaches 20 on the 20th contact frame, and this pass then parks
                    ' the item. Because the parked x is at most -100, the off-screen block below
                    ' clears Active in this same pass. Active2 stays 2 until the slot spawns
                    ' again.
                    If ch_Item1_1_cnt1_1(i, j) >= 20 Then
                        ch_Item1_1_cnt1_1(i, j) = 21
                        ch_Item1_1_x(i, j) = -5550
                        ch_Item1_1_y(i, j) = 5550
                        ch_Item1_1_Active2(i, j) = 2
                        'スコア加算(敵itm_No-1+1*(背景0~8+1)*自機Jiki_No(1~3)*背景0~8)
                        If m_Jiki_No = 1 Then
                            ' Only the current ship's score grows. Enemy 2, background 3 and ship
                            ' 2 give 24 x 3 x 4 x 2 x 3 = 1728. Background 0 adds nothing.
                            m_Score_p1 += 24 * (i + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 2 Then
                            m_Score_p2 += 24 * (i + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 3 Then
                            m_Score_p3 += 24 * (i + 1) * (m_Back_No + 1) * m_Jiki_No * m_Back_No
                        End If

                        ' With speed-up off, each pickup resets the bonus. With it on, a pickup
                        ' from enemy 0 to 55 during game time 1000 to 6000 adds 1, capped at 8, 5
                        ' or 2 for ships 1, 2 and 3.
                        If m_SpeedUp_On = 0 Then
                            ch_Item1_1_Jiki1_1_Speed = 0 '初期化
                        End If

                        '敵１(0~55 )
                        If m_SpeedUp_On = 1 Then
                            If m_GameTime >= 1000 And m_GameTime <= 6000 Then
                                If i >= 0 And i <= 55 Then
                                    If m_Jiki_No = 1 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 8 Then
                                            ch_Item1_1_Jiki1_1_Speed = 8
                                        End If
                                    End If
                                    If m_Jiki_No = 2 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 5 Then
                                            ch_Item1_1_Jiki1_1_Speed = 5
                                        End If
                                    End If
                                    If m_Jiki_No = 3 Then
                                        ch_Item1_1_Jiki1_1_Speed += 1
                                        If ch_Item1_1_Jiki1_1_Speed >= 2 Then
                                            ch_Item1_1_Jiki1_1_Speed = 2
                                        End If
                                    End If
                                End If

                            End If
                        End If

                        m_Itemusuu += 1
                    End If
                End If

                ' The contact test runs for every slot after its move, so a hit found here takes
                ' effect on the next call. It tests the item centre against an 80x50 box at the
                ' ship's position. Parked slots lie far outside that box.
                If ch_Item1_1_x(i, j) + 16 >= ch_Jiki1_1_Px And
                    ch_Item1_1_x(i, j) + 16 <= ch_Jiki1_1_Px + 80 And
                    ch_Item1_1_y(i, j) + 8 >= ch_Jiki1_1_Py And
                    ch_Item1_1_y(i, j) + 8 <= ch_Jiki1_1_Py + 50 Then
                    ch_Item1_1_Active2(i, j) = 1
                End If

                '画面外なら初期化
                If ch_Item1_1_x(i, j) <= -100 Or ch_Item1_1_x(i, j) >= 1380 Or
                ch_Item1_1_y(i, j) <= -100 Or ch_Item1_1_y(i, j) >= 820 Then
                    ' Parked slots also meet this test on every call, so they are cleared again
                    ' each frame. The angle and drt are not cleared here; the next spawn resets
                    ' them.
                    ch_Item1_1_x(i, j) = -5550
                    ch_Item1_1_y(i, j) = 5550
                    ch_Item1_1_dx(i, j) = 0
                    ch_Item1_1_dy(i, j) = 0
                    ch_Item1_1_cnt1_1(i, j) = 0
                    ch_Item1_1_cn1_1(i, j) = 0
                    ch_Item1_1_acnt(i, j) = 0
                    ch_Item1_1_acn(i, j) = 0
                    ch_Item1_1_Active(i, j) = 0
                End If

            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Draws live or mid-pickup items as 32x16 sprites. Drawing needs a background from 1 to 7,
    ''' items switched on and game time of at least 201.
    ''' </summary>
    Public Sub DisplayItem1_1_1(CanvasWork As Bitmap)

        'ch_Item1_1_Active(i, j) = 1 敵にショット命中
        'ch_Item1_1_Active2(i, j) = 1 自機接触
        '自機（自機１　自機２　自機３）アイテム１
        '背景中、画面で表示

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            If m_Itemu_On = 1 Then
                If m_GameTime >= 201 Then
                    For i As Integer = 0 To ch_Teki1_1_MAX
                        For j As Integer = 0 To ch_Item1_1_MAX
                            If ch_Item1_1_Active(i, j) = 1 Or
                             ch_Item1_1_Active2(i, j) = 1 Then
                                If m_Back_No >= 1 Then
                                    '自機１アイテム１，、中倍率
                                    Dim gContext1_1_1 As Graphics
                                    Dim GrMat1_1_1 As New Matrix
                                    ' A rotation of 0 degrees leaves the transform as identity, so
                                    ' the sprite is drawn unrotated with its top-left at (x, y).
                                    GrMat1_1_1.RotateAt(0, New Point(ch_Item1_1_x(i, j) + 16, ch_Item1_1_y(i, j) + 8))
                                    gContext1_1_1 = Graphics.FromImage(CanvasWork)
                                    gContext1_1_1.Transform = GrMat1_1_1
                                    gContext1_1_1.DrawImage(PicItem1_1.Image, New Rectangle(
                                                 New Point(ch_Item1_1_x(i, j), ch_Item1_1_y(i, j)),
                                                 New Size(32, 16)), New Rectangle(
                                              New Point(0, 0), New Size(32, 16)), GraphicsUnit.Pixel)
                                    gContext1_1_1.Dispose()
                                    GrMat1_1_1.Dispose()
                                End If
                            End If
                        Next j
                    Next i
                End If
            End If
        End If

    End Sub

#End Region


End Class
