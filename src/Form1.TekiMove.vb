' Advances one object in the ch_Teki1_1 arrays by one step. MoveTeki1_1 takes an array index and
' does nothing unless that index's Active flag is 1. Each call first runs two swinging counters.
' Then, while m_Back_No is 1 to 7, it picks a scripted path by index range: the path's timer
' Mrt1_1 bends the heading Mr1_1, given in degrees, and Px/Py move by Dx and Dy along that
' heading. Finally the object is parked and deactivated once it leaves a fixed box, and a hit
' against the ch_Jiki1_1 box sets both BonBon flags. All of this state lives in per-index Form1
' arrays, so each call is exactly one step of every timer for that index.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ti1_1 indexes every ch_Teki1_1 array used below, so it must lie within their bounds. Active
    ''' is read before any path is chosen.
    ''' </summary>
    Public Sub MoveTeki1_1(ByVal ti1_1 As Integer)
        If ch_Teki1_1_Active(ti1_1) = 1 Then

            ' BkfCt1_1 counts 1..21 and wraps. Ticks 1-10 raise BkfCnt1_1 by 1, ticks 11-20 lower
            ' it by 1, and the tick that reaches 21 only resets the counter to 0. So BkfCnt1_1
            ' rises by 10 and falls back every 21 calls. A counter below 0 is never advanced, so
            ' the swing stays frozen.
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 0 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 21 Then ch_Teki1_1_BkfCt1_1(ti1_1) += 1
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 1 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 10 Then ch_Teki1_1_BkfCnt1_1(ti1_1) += 1
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 11 And ch_Teki1_1_BkfCt1_1(ti1_1) <= 20 Then ch_Teki1_1_BkfCnt1_1(ti1_1) -= 1
            If ch_Teki1_1_BkfCt1_1(ti1_1) >= 21 Then ch_Teki1_1_BkfCt1_1(ti1_1) = 0

            ' Only indices 0-4 run this 40-tick swing, and only while D2_1D is 1. The Sx1_1/Sy1_1
            ' pair and the Sx1_2/Sy1_2 pair always move by 2 in opposite directions.
            If D2_1D = 1 Then
                If ti1_1 >= 0 And ti1_1 <= 4 Then
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 0 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) += 1
                    ' The bands add +2, -2, -2, +2 to the _1 pair, so it goes to +20, back to 0,
                    ' down to -20 and back to 0. The tick that reaches 40 both applies its step
                    ' and resets, which keeps the period at 40.
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 1 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 10 Then ch_Teki1_1_Sx1_1(ti1_1) += 2 : ch_Teki1_1_Sy1_1(ti1_1) += 2 : ch_Teki1_1_Sx1_2(ti1_1) -= 2 : ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 11 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 20 Then ch_Teki1_1_Sx1_1(ti1_1) -= 2 : ch_Teki1_1_Sy1_1(ti1_1) -= 2 : ch_Teki1_1_Sx1_2(ti1_1) += 2 : ch_Teki1_1_Sy1_2(ti1_1) += 2
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 21 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 30 Then ch_Teki1_1_Sx1_1(ti1_1) -= 2 : ch_Teki1_1_Sy1_1(ti1_1) -= 2 : ch_Teki1_1_Sx1_2(ti1_1) += 2 : ch_Teki1_1_Sy1_2(ti1_1) += 2
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 31 And ch_Teki1_1_Sxyt1_1(ti1_1) <= 40 Then ch_Teki1_1_Sx1_1(ti1_1) += 2 : ch_Teki1_1_Sy1_1(ti1_1) += 2 : ch_Teki1_1_Sx1_2(ti1_1) -= 2 : ch_Teki1_1_Sy1_2(ti1_1) -= 2
                    If ch_Teki1_1_Sxyt1_1(ti1_1) >= 40 Then ch_Teki1_1_Sxyt1_1(ti1_1) = 0
                End If
            End If
            ' ０～２０　＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊＊
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' And binds tighter than Or, so each pair is one inclusive range. The 21.. range
                ' ends at ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and index ch_Teki1_1_MAX also takes this
                ' path. Every movement block uses the same Mrt1_1 and Mr1_1 for an index, so an
                ' index that passes more than one block's test is stepped and moved by each of
                ' them in the same call.
                If ti1_1 >= 0 And ti1_1 <= 20 _
                Or ti1_1 >= 21 And ti1_1 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX _
                Or ti1_1 >= 24 And ti1_1 <= 27 _
                Or ti1_1 >= 28 And ti1_1 <= 32 _
                Or ti1_1 >= 33 And ti1_1 <= 37 _
                Or ti1_1 >= 47 And ti1_1 <= 52 _
                Or ti1_1 >= 53 And ti1_1 <= 55 _
                Or ti1_1 = ch_Teki1_1_MAX Then

                    ' Path A runs a 201-tick cycle. In 10-tick bands Mr1_1 turns 9 degrees a tick
                    ' in the order +,-,-,+ three times: 0 to 90, back to 0, to -90, back to 0,
                    ' then again. After that, 121-160 adds a full +360 and 161-200 removes it, so
                    ' each cycle ends at its starting heading.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 160 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 161 And ch_Teki1_1_Mrt1_1(ti1_1) <= 200 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    ' The counter reaches 201 with no turn and is set to 0. The next call raises
                    ' it to 1, so band 1-10 again gets all ten ticks.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 201 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                    ' Adding PI means Mr1_1 = 0 gives cos = -1 and sin = 0, so the object moves by
                    ' Dx toward smaller Px. Mr1_1 = 90 steps -Dy in Py, and -90 steps +Dy. Dx and
                    ' Dy scale the two axes separately.
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If
            End If

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Path B, for indices 180-200, is path A's first 120 ticks with every turn
                ' reversed (-,+,+,- repeated). It runs on a 121-tick cycle that ends at its
                ' starting heading.
                If ti1_1 >= 180 And ti1_1 <= 200 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 0

                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If
            End If
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If ti1_1 = 1800 Or ti1_1 = 1900 Then
                    ' Path C, for indices 1800 and 1900, starts with path A's wiggle over ticks
                    ' 1-120. Ticks 121-480 add 2 degrees a tick, 720 in all, and 481-520 wiggle
                    ' again with net zero. The heading is then forced and stepped: 90, down to 0,
                    ' held through 541-550, up to 180 and back to 90.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 881 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 71 And ch_Teki1_1_Mrt1_1(ti1_1) <= 80 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 9

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 And ch_Teki1_1_Mrt1_1(ti1_1) <= 300 Then ch_Teki1_1_Mr1_1(ti1_1) += 2
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 301 And ch_Teki1_1_Mrt1_1(ti1_1) <= 480 Then ch_Teki1_1_Mr1_1(ti1_1) += 2

                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 481 And ch_Teki1_1_Mrt1_1(ti1_1) <= 490 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 491 And ch_Teki1_1_Mrt1_1(ti1_1) <= 500 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 501 And ch_Teki1_1_Mrt1_1(ti1_1) <= 510 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 511 And ch_Teki1_1_Mrt1_1(ti1_1) <= 520 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 521 And ch_Teki1_1_Mrt1_1(ti1_1) <= 530 Then ch_Teki1_1_Mr1_1(ti1_1) = 90
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 531 And ch_Teki1_1_Mrt1_1(ti1_1) <= 540 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 551 And ch_Teki1_1_Mrt1_1(ti1_1) <= 560 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 561 And ch_Teki1_1_Mrt1_1(ti1_1) <= 570 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 571 And ch_Teki1_1_Mrt1_1(ti1_1) <= 580 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    ' From 581 on the heading is pinned at 90. On reaching 881 the counter jumps
                    ' back to 581 instead of 0, so the opening script runs once and the object
                    ' then keeps a fixed heading.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 581 And ch_Teki1_1_Mrt1_1(ti1_1) <= 880 Then ch_Teki1_1_Mr1_1(ti1_1) = 90
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 881 Then ch_Teki1_1_Mrt1_1(ti1_1) = 581

                    ' The base here is PI/2, so the pinned Mr1_1 = 90 gives cos(PI) = -1. The
                    ' object then moves by Dx toward smaller Px, the same direction as path A at
                    ' 0, while Mr1_1 = 0 would step +Dy in Py.
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)

                End If
            End If

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Path D, for indices 38-41, holds Mr1_1 at 0 for ticks 1-10 and turns it -90 in
                ' half steps over 11-30. Then 10-tick bands take it to -180, back to 0 over 20
                ' ticks, and on to -90. It holds through 71-80, then goes to -180, 0 and -90.
                If ti1_1 >= 38 And ti1_1 <= 41 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) -= 4.5
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) -= 4.5
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    ' The counter restarts at 31, but the next call first raises it to 32, so on
                    ' each repeat the 31-40 band turns only 9 times. The repeating loop 32-121
                    ' spans 90 ticks and leaves Mr1_1 9 degrees higher each time round, for
                    ' example -90 before and -81 after.
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31

                    ' With base 3PI/2, Mr1_1 = 0 steps -Dy in Py, -90 steps -Dx in Px, and -180
                    ' steps +Dy in Py.
                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(3 * Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(3 * Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If
            End If

            If m_Back_No >= 1 And m_Back_No <= 7 Then
                ' Path E, for indices 42-46, is path D with every turn sign flipped and base PI/2,
                ' so it mirrors D in Py: 0 steps +Dy, 90 steps -Dx, 180 steps -Dy. Its restart at
                ' 31 shifts the heading 9 degrees lower on each repeat, from 90 to 81.
                If ti1_1 >= 42 And ti1_1 <= 46 Then
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 0 And ch_Teki1_1_Mrt1_1(ti1_1) <= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) += 1
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 1 And ch_Teki1_1_Mrt1_1(ti1_1) <= 10 Then ch_Teki1_1_Mr1_1(ti1_1) = 0
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 11 And ch_Teki1_1_Mrt1_1(ti1_1) <= 20 Then ch_Teki1_1_Mr1_1(ti1_1) += 4.5
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 21 And ch_Teki1_1_Mrt1_1(ti1_1) <= 30 Then ch_Teki1_1_Mr1_1(ti1_1) += 4.5
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 31 And ch_Teki1_1_Mrt1_1(ti1_1) <= 40 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 41 And ch_Teki1_1_Mrt1_1(ti1_1) <= 50 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 51 And ch_Teki1_1_Mrt1_1(ti1_1) <= 60 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 61 And ch_Teki1_1_Mrt1_1(ti1_1) <= 70 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 81 And ch_Teki1_1_Mrt1_1(ti1_1) <= 90 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 91 And ch_Teki1_1_Mrt1_1(ti1_1) <= 100 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 101 And ch_Teki1_1_Mrt1_1(ti1_1) <= 110 Then ch_Teki1_1_Mr1_1(ti1_1) -= 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 111 And ch_Teki1_1_Mrt1_1(ti1_1) <= 120 Then ch_Teki1_1_Mr1_1(ti1_1) += 9
                    If ch_Teki1_1_Mrt1_1(ti1_1) >= 121 Then ch_Teki1_1_Mrt1_1(ti1_1) = 31

                    ch_Teki1_1_Px(ti1_1) += ch_Teki1_1_Dx(ti1_1) * Math.Cos(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                    ch_Teki1_1_Py(ti1_1) += ch_Teki1_1_Dy(ti1_1) * Math.Sin(Math.PI / 2 + (ch_Teki1_1_Mr1_1(ti1_1)) * Math.PI / 180)
                End If
            End If

            ' Px must stay strictly between -800 and 7280, and Py strictly between -1500 and 2190.
            ' Outside that box the object is moved to (3550, 345) and its Active flag cleared, so
            ' later calls stop at the first test until Active is 1 again. Mrt1_1, BkfCt1_1 and the
            ' other counters keep their values.
            If ch_Teki1_1_Px(ti1_1) <= -800 Or ch_Teki1_1_Px(ti1_1) >= 7280 Or
            ch_Teki1_1_Py(ti1_1) <= -1500 Or ch_Teki1_1_Py(ti1_1) >= 2190 Then
                ch_Teki1_1_Px(ti1_1) = 3550
                ch_Teki1_1_Py(ti1_1) = 345
                ch_Teki1_1_Active(ti1_1) = 0
            End If

            ' The hit test still runs on the tick the object was parked, using the parked
            ' position. It takes the point 15 units past Px and Py and checks it, edges included,
            ' against a box 120 wide and 50 tall with its corner at (ch_Jiki1_1_Px,
            ' ch_Jiki1_1_Py).
            If (m_GameTime >= 201 And m_GameTime <= 8000) Then
                If ch_Teki1_1_Px(ti1_1) + 15 <= ch_Jiki1_1_Px + 120 And ch_Teki1_1_Px(ti1_1) + 15 >= ch_Jiki1_1_Px _
                And ch_Teki1_1_Py(ti1_1) + 15 <= ch_Jiki1_1_Py + 50 And ch_Teki1_1_Py(ti1_1) + 15 >= ch_Jiki1_1_Py + 0 Then
                    If ti1_1 = ch_Teki1_1_MAX And m_GameTime = 6500 Then
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    Else
                        ch_Teki1_1_BonBon(ti1_1) = 1
                    End If
                    ' ch_Jiki1_1_BonBon is set on every hit, whichever branch above ran. Neither
                    ' flag is cleared in this method.
                    ch_Jiki1_1_BonBon = 1
                End If
            End If
        End If

    End Sub
End Class
