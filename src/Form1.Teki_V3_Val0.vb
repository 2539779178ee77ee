' Manages a pool of enemy shots, up to 60 per enemy index, stored in Form1 arrays indexed by
' (enemy, lane) and used only while m_Back_No is 1 to 7. SetTeki1_1_V3_Val0_0_0 is called per
' frame for one enemy index. It advances that enemy's cycle counter, and on counts 5, 10, ... 100
' it fires three lanes at once through Set_Put3 and PutTeki1_1_V3_Val0_0_0, which place shots
' relative to the enemy's Px/Py and mark them active. MoveTeki1_1_V3_Val0_0_0 steps each active
' shot's drt timer and lets a MovePtn routine set or turn its heading dr. It then advances x and y
' along that heading, frees shots that leave the bounds and raises the player's hit flag.
' DrawTeki1_1_V3_Val0_0_0 paints each active shot onto the given bitmap, rotated to its heading,
' and InitTeki1_1_V3_Val1_0_0 parks and clears every slot of the Val1 arrays.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '==================================================
    'ƒ}ƒbƒvƒpƒ‰ƒ[ƒ^
    '==================================================

    '”wŒi”Ô†


    '==================================================
    '“oê‹ï
    '==================================================

    '©‹@‚P


    '“G‚P

    '--------------------------------------------------

    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

    '--------------------------------------------------

    '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~


    '********************************************************************************
    '“G‚P‚UVer‚R\“G‹ï
    ' PicSt2_Sfs0_5_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Sfs0_0_Op0_0_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Robo0_0_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Sfs1_6_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Sfs1_0_Op0_1_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Robo0_2_Val01() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Sfs2_5_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Sfs2_1_Op1_0_Val00() ‚ğ“Ç‚İ‚Ş
    ' PicSt2_Fbs2_6_Val00() ‚ğ“Ç‚İ‚Ş


    '================================================================================
    'ƒLƒƒƒ‰•\¦ˆ—
    '================================================================================

    Public Sub PutTeki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)

        ' Only a free slot is filled, so a trigger that lands on a slot still in flight spawns
        ' nothing there. The position block below is skipped outside backgrounds 1 to 7, but the
        ' reset and activation at the end still run whenever the slot was free.
        If ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            If m_Back_No >= 1 And m_Back_No <= 7 Then

                'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚Q  0   (Ú“®“G ‚U) - (Ú“®“G‚P)

                If Kazu0 = 18 Then
                    ' Each branch places the shot at a fixed offset from the owning enemy's Px/Py.
                    ' For index 18 the offset is x -75-49-70 = -194 and y -30-42+34+25 = -13.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49 - 70
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 34 + 25
                    ' 02*7.5 is 15, the per-frame step that MoveTeki multiplies by cos and sin of
                    ' the heading. A shot heading 180 degrees therefore moves 15 to the left and 0
                    ' vertically each frame.
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚Q  1   (Ú“®“G ‚V) - (Ú“®“G‚P)

                If Kazu0 = 19 Or Kazu0 = 20 Then
                    ' Indices 19 and 20 share one spawn point (x -55, y +15), but MoveTeki turns
                    ' them in opposite directions.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 13 + 28
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††ƒrƒNƒŠ‰‹ï ‚Q  0‚Ì1   (Ú“®“G ‚X) - (Ú“®“G‚P)

                If Kazu0 >= 21 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                    ' The offset is x -167 and y -114+213 = +99, the same for every index from 21
                    ' up to ch_Teki1_1_Bkf1_1_Hn1_1_MAX.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 213
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚Q  0‚Ì2   (Ú“®“G ‚P‚P) - (Ú“®“G‚P)

                If Kazu0 = 24 Then
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 65 - 48
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚R  0   (Ú“®“G EVC-0 - EVC-3) - (Ú“®“G‚P)

                If Kazu0 >= 25 And Kazu0 <= 28 Then
                    ' The spawn point follows the enemy's Rt1_2..Rt1_5 values. Each unit of Rt1_2
                    ' shifts it 2 left, each unit of Rt1_3 2 up, and each unit of Rt1_4 and Rt1_5
                    ' 2 down. With all four at 0 the offset is x -65, y +25.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 70 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 30 - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 20
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††“¯“¹ˆÚ“®“G—U“®ƒrƒ€‹ï ‚Q   (Ú“®“G ‚Q‚O - ‚Q‚S) - (Ú“®“G‚P)

                If Kazu0 >= 29 And Kazu0 <= 32 Then
                    ' The spawn lies on a circle of radius 274 around the point (Px-2, Py+4), at
                    ' angle PI minus half of Rtk1_2 degrees. For example, Rtk1_2 = 0 gives cos(PI)
                    ' = -1 and sin(PI) = 0, so the offset is x -276, y +4. MoveTeki starts lane
                    ' 0-19 at this same angle, so those shots keep going outward along the radius.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 274 + 274 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 + 30 + 274 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                '---------------------------------------------
                'ˆê††‚W“€ŒbŒ^‘Sûüò•ŠUŒ‚‹ï ‚Q   (Ú“®“G ‚R‚R) - (Ú“®“G‚P)

                If Kazu0 = 33 Then
                    ' Offset is x -80-125-66 = -271 and y -45+70-25+40 = +40.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 - 66
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 25 + 40
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††Ú“®“GˆÚ“®ƒ`ƒƒƒbƒL‰‹ï‚Q   (Ú“®“G ‚R‚U - ‚R‚V) - (Ú“®“G‚P)

                If Kazu0 = 36 Or Kazu0 = 37 Then
                    ' Rt1_2 is weighted by 3 in x, and Rt1_3..Rt1_5 by 1.6 in y. With all of them
                    ' 0 the offset is x -34, y +28.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 10 - 54 + 30 - 3 * ch_Teki1_1_Rt1_2(Kazu0)
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 10 + 28 - 1.6 * ch_Teki1_1_Rt1_3(Kazu0) + 1.6 * ch_Teki1_1_Rt1_4(Kazu0) + 1.6 * ch_Teki1_1_Rt1_5(Kazu0) + 10
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

                'ˆê††Ú“®“GˆÚ“®o—Í‹ï‚Q   (Ú“®“G ‚T‚U) - (Ú“®“G‚P)

                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants sum to x -258 and y -153, and y is then lowered by 3 per unit
                    ' of Rt1_2 plus Rt1_3.
                    ch_Teki1_1_V3_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105
                    ch_Teki1_1_V3_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 50
                    ch_Teki1_1_V3_Val0_0_0_dx(Kazu0, Kazu1) = 02 * 7.5
                    ch_Teki1_1_V3_Val0_0_0_dy(Kazu0, Kazu1) = 02 * 7.5
                End If

            End If

            ' drt starts at 0, so MoveTeki's first increment makes it 1, the tick on which the
            ' steering pattern sets the starting heading. acnt, stf and the bonbon pair are not
            ' read by the movement, hit or draw code below.
            ch_Teki1_1_V3_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_V3_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_V3_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If

    End Sub

    '--------------------------------------------------------------------------------

    Public Sub Set_Put1_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        ' Each lane has its own trigger count, 5+5*ie1: lane 0 fires at count 5 and lane 19 at
        ' count 100.
        If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
        End If

    End Sub

    ''' <summary>
    ''' Same trigger as Set_Put1, but it fills three slots 20 apart. MoveTeki picks the starting
    ''' angle by the band of 20 a slot falls in, so one tick gives a three-way spread. For example,
    ''' n1 = 3 at count 20 fills slots 3, 23 and 43, which for enemy 18 start at 180, 188 and 172
    ''' degrees.
    ''' </summary>
    Public Sub Set_Put3_Teki1_1_V3_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)

        If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
            PutTeki1_1_V3_Val0_0_0(Kazu0, ie1)
            PutTeki1_1_V3_Val0_0_0(Kazu0, 20 + ie1)
            PutTeki1_1_V3_Val0_0_0(Kazu0, 40 + ie1)
        End If

    End Sub

    ''' <summary>
    ''' Per-frame firing driver for one enemy index. It must be called once per frame for the volley
    ''' timing below to hold.
    ''' </summary>
    Public Sub SetTeki1_1_V3_Val0_0_0(Kazu0 As Integer)

        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' Only these indices fire. The list matches the spawn branches in PutTeki, so an index
            ' added there needs adding here, or its shots would never be triggered.
            If (Kazu0 >= 18 And Kazu0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX) Or (Kazu0 = 24) Or (Kazu0 >= 25 And Kazu0 <= 28) Or (Kazu0 >= 29 And Kazu0 <= 32) Or (Kazu0 = 33) Or (Kazu0 = 36 Or Kazu0 = 37) Or Kazu0 = ch_Teki1_1_MAX Then
                ' The counter ticks before the lane loop, so the first volley comes at count 5,
                ' never at 0.
                ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) += 1
                ' All 20 lanes are tried, but at most one matches on any tick, because each lane's
                ' trigger count is different.
                For n1 As Integer = 0 To 20 - 1
                    Set_Put3_Teki1_1_V3_Val0_0_0(Kazu0, n1)
                Next n1
                ' The reset gives a 200-frame cycle: 20 three-way volleys over counts 5..100,
                ' silence for counts 101..199, then counting restarts at 1 on the next frame.
                If ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) >= 200 Then
                    ch_Teki1_1_V3_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If

    End Sub

    '================================================================================
    'ˆÚ“®ˆ—
    '================================================================================

    Public Sub MovePtnTeki1_1_V3_Val0_0_0_n24_25(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)

        ' Keeps the heading fixed: on every tick from 1 to 300 it is reset to Suuji1 degrees,
        ' converted to radians.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 01 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        ' After tick 300 drt goes back to 0, so the caller's next increment starts the cycle again
        ' at 1.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 00
        End If

    End Sub

    Public Sub MovePtnTeki1_1_V3_Val0_0_0_n56(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer, ByVal Suuji2 As Integer)

        ' On ticks 1 to 5 the heading is pinned to Suuji1. This is also how a freshly spawned shot
        ' gets its first direction, because PutTeki never writes dr.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 01 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 05 Then
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
        End If
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 06 And ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) <= 300 Then
            ' On ticks 6 to 300 the heading grows by Suuji2 degrees per tick. For example, 188
            ' with +1 reaches 188+5 = 193 degrees at tick 10. Bitmap y grows downward, so a
            ' positive Suuji2 curves the path clockwise on screen and a negative one
            ' anticlockwise.
            ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) += Suuji2 * Math.PI / 180
        End If
        ' At tick 301 the timer resets, so on the following tick the heading snaps back to Suuji1
        ' and the curve begins again.
        If ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) >= 301 Then
            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) = 00
        End If

    End Sub


    ''' <summary>
    ''' Called once per frame. It walks every lane of every enemy index from 0 to ch_Teki1_1_MAX,
    ''' steering, moving, culling and hit-testing only the active ones.
    ''' </summary>
    Public Sub MoveTeki1_1_V3_Val0_0_0()

        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 60 - 1

                If ch_Teki1_1_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                    If m_Back_No >= 1 And m_Back_No <= 7 Then

                        'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚Q  0   (Ú“®“G ‚U) - (Ú“®“G‚P)

                        If ie0 = 18 Or ie0 = 24 Then
                            ' The increment comes before the pattern call, so a shot's first visit
                            ' sees drt = 1 and gets its starting heading.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            ' The lane bands choose the starting angle: 0-19 start at 180, 20-39
                            ' at 188 and 40-59 at 172 degrees. These are the same bands that
                            ' Set_Put3 fills on one tick.
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, 1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 188, 1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 172, 1)
                            End If
                        End If

                        'ˆê††Ú“®“G•ŠUŒ‚‹ï ‚R  0   (Ú“®“G EVC-0 - EVC-3) - (Ú“®“G‚P)
                        If ie0 = 19 Or ie0 = 25 Or ie0 = 27 Or ie0 = 36 Then '19, 25, 27, 36
                            ' Indices 19, 25, 27 and 36 turn -1 degree per tick, while their
                            ' partners 20, 26, 28 and 37 below turn +1. Each pair therefore curls
                            ' in mirror image.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, -1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 188, -1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 172, -1)
                            End If
                        End If
                        '---------------------------------------------
                        If ie0 = 20 Or ie0 = 26 Or ie0 = 28 Or ie0 = 37 Then '20, 26, 28, 37
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, +1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 188, +1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 172, +1)
                            End If
                        End If

                        'ˆê††ƒrƒNƒŠ‰‹ï ‚Q  0‚Ì1   (Ú“®“G ‚X) - (Ú“®“G‚P)
                        If ie0 >= 21 And ie0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                            ' Indices from 21 up to ch_Teki1_1_Bkf1_1_Hn1_1_MAX use the same
                            ' spread and the same -1 turn as index 19.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, -1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 188, -1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 172, -1)
                            End If
                        End If


                        'ˆê††“¯“¹ˆÚ“®“G—U“®ƒrƒ€‹ï ‚Q   (Ú“®“G ‚Q‚O - ‚Q‚S) - (Ú“®“G‚P)
                        If ie0 >= 29 And ie0 <= 32 Then
                            ' The starting heading, 180 minus half of Rtk1_2, matches the angle
                            ' used for the spawn point. The three lanes sit 7 degrees apart (180,
                            ' 173, 166) and all curve -1 per tick.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180 - 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 173 - 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 166 - 0.5 * ch_Teki1_1_Rtk1_2(ie0), -1)
                            End If
                        End If
                        '================================================================================================

                        'ˆê††‚W“€ŒbŒ^‘Sûüò•ŠUŒ‚‹ï ‚Q   (Ú“®“G ‚R‚R) - (Ú“®“G‚P)
                        If ie0 = 33 Then
                            ' Index 33 fans its lanes out at 180, 186 and 192 degrees and curves
                            ' +1 per tick.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, +1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 186, +1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 192, +1)
                            End If
                        End If

                        'ˆê††Ú“®“GˆÚ“®o—Í‹ï‚Q   (Ú“®“G ‚T‚U) - (Ú“®“G‚P)
                        If ie0 = ch_Teki1_1_MAX Then
                            ' The ch_Teki1_1_MAX index uses 180, 186 and 174 degrees with a +1
                            ' turn.
                            ch_Teki1_1_V3_Val0_0_0_drt(ie0, ie1) += 1
                            If ie1 >= 00 And ie1 <= 19 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 180, +1)
                            End If
                            If ie1 >= 20 And ie1 <= 39 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 186, +1)
                            End If
                            If ie1 >= 40 And ie1 <= 59 Then
                                Call MovePtnTeki1_1_V3_Val0_0_0_n56(ie0, ie1, 174, +1)
                            End If
                        End If

                    End If

                    '<<移動処理>>
                    ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V3_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1))
                    ' Together with the x step, a heading of 188 degrees at speed 15 moves about
                    ' -14.85 in x and -2.09 in y each frame.
                    ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V3_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1))


                    ' A shot past these limits is parked at 3830, 355 with zero speed and freed,
                    ' the same values InitTeki writes, so PutTeki can refill its slot on a later
                    ' trigger. The vertical limits are uneven: -600 above and 1320 below.
                    If ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) <= 0 - 60 Or
                        ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) >= B1280 + 60 Or
                        ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) <= 0 - 600 Or
                        ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) >= 1280 + 40 Then
                        ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) = 3830
                        ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) = 355
                        ch_Teki1_1_V3_Val0_0_0_dx(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val0_0_0_dy(ie0, ie1) = 0
                        ch_Teki1_1_V3_Val0_0_0_active(ie0, ie1) = 0
                    End If

                    ' The hit box runs from Px+30 to Px+70 (40 wide) and from Py+20 to Py+40 (20
                    ' high). A hit only sets ch_Jiki1_1_BonBon to 1; the shot stays active and
                    ' keeps flying.
                    If ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) > 0 Then
                        'ˆê††ˆÚ“®“G”j‰óˆ—
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' This test runs when the player's Active flag is 1 or its BonBon flag
                            ' is still 0.
                            If ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then
                                If ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next ie1
        Next ie0

    End Sub

    '================================================================================
    '•`‰æˆ—
    '================================================================================

    Public Sub DrawTeki1_1_V3_Val0_0_0(ByVal CanvasWork As Bitmap)

        ' Nothing is drawn outside backgrounds 1 to 7. The three loops paint indices 18..33, then
        ' 36..37, then ch_Teki1_1_MAX, so later groups cover earlier ones where they overlap.
        If m_Back_No >= 1 And m_Back_No <= 7 Then

            '--------------------------------------------------
            'ˆÚ“®“GˆÚ“®•ŠUŒ‚‹ï ‚Q ‚O (ˆÚ“®“G‚S@ - ˆÚ“®“G‚P‚U)

            For ie0 As Integer = 18 To 33
                For ie1 As Integer = 0 To 60 - 1
                    If ch_Teki1_1_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                        '================================================================================================

                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        ' The canvas is rotated about the shot's centre by 180 plus the heading in
                        ' degrees, rounded to a whole degree by CInt. A heading of 180 gives 360,
                        ' which is no visible turn, so each sprite appears as stored while the
                        ' shot flies left.
                        m.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1)))

                        ' A new Graphics is made per active shot and carries the rotation. It and
                        ' the matrix are disposed once the sprite is drawn.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        '3-1 x x
                        If ie0 = 18 Then
                            ' The destination rectangle is centred on the shot, shifted by half of
                            ' 48x22. The source rectangle has the same size and starts at the
                            ' image's top-left, so the sprite is drawn unscaled.
                            g.DrawImage(PicSt2_Sfs0_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 24, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 11), New Size(48, 22)), New Rectangle(New Point(0, 00), New Size(48, 22)), GraphicsUnit.Pixel)
                        End If

                        '4-1 x x
                        If ie0 = 19 Or ie0 = 20 Then
                            ' The 50x26 sprite is centred the same way for both indices 19 and 20.
                            g.DrawImage(PicSt2_Sfs0_0_Op0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 25, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 13), New Size(50, 26)), New Rectangle(New Point(0, 00), New Size(50, 26)), GraphicsUnit.Pixel)
                        End If

                        'ˆÚ“®“GˆÚ“®•ŠUŒ‚‹ï ‚Q ‚P       (ˆÚ“®“G‚S@ - ˆÚ“®“G‚P‚U)
                        If ie0 >= 21 And ie0 <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                            '2-2 x ok
                            g.DrawImage(PicSt2_Robo0_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 26, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 32), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), New Rectangle(New Point(0, 00), New Size(52, ch_Teki1_1_Bakuhatuen1_1_0_MAX)), GraphicsUnit.Pixel)
                        End If

                        '3-1 x x
                        If ie0 = 24 Then
                            ' Index 24 gets its own 48x20 sprite, centred by a -24, -10 shift.
                            g.DrawImage(PicSt2_Sfs1_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 24, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 10), New Size(48, 20)), New Rectangle(New Point(0, 00), New Size(48, 20)), GraphicsUnit.Pixel)
                        End If

                        '4-1 x x
                        If ie0 >= 25 And ie0 <= 28 Then
                            g.DrawImage(PicSt2_Sfs1_0_Op0_1_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 10), New Size(ch_Teki1_1_MAX, 20)), New Rectangle(New Point(0, 00), New Size(ch_Teki1_1_MAX, 20)), GraphicsUnit.Pixel)
                        End If

                        '2-1 x x
                        If ie0 >= 29 And ie0 <= 32 Then
                            ' All four indices 29..32 share one 54x24 sprite, centred by a -27,
                            ' -12 shift.
                            g.DrawImage(PicSt2_Robo0_2_Val01.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 27, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 12), New Size(54, 24)), New Rectangle(New Point(0, 00), New Size(54, 24)), GraphicsUnit.Pixel)
                        End If


                        'ˆÚ“®“G‚W“€ŒbŒ^‘Sûüò•ŠUŒ‚‹ï ‚Q   (Ú“®“G ‚R‚R) - (Ú“®“G‚P)
                        If ie0 = 33 Then
                            g.DrawImage(PicSt2_Sfs2_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 28, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 10), New Size(ch_Teki1_1_MAX, 20)), New Rectangle(New Point(0, 00), New Size(ch_Teki1_1_MAX, 20)), GraphicsUnit.Pixel)
                        End If
                        ' Graphics and Matrix are disposed per shot, so none is held across
                        ' iterations.
                        g.Dispose()
                        m.Dispose()
                    End If


                Next ie1
            Next ie0

            '--------------------------------------------------
            'ˆÚ“®“Gˆš“®ƒ`ƒƒƒbƒL‰‹ï ‚Q‚O (ˆÚ“®“G‚R‚U - ‚R‚V) - (Ú“®“G‚P)

            For ie0 As Integer = 36 To 37
                For ie1 As Integer = 0 To 60 - 1
                    If ch_Teki1_1_V3_Val0_0_0_active(ie0, ie1) = 1 Then

                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        m.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1)))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m


                        ' The check repeats the loop range and is always true inside this loop.
                        If ie0 = 36 Or ie0 = 37 Then
                            ' The 60x22 sprite is centred by a -30, -11 shift and rotated like the
                            ' others.
                            g.DrawImage(PicSt2_Sfs2_1_Op1_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 30, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 11), New Size(60, 22)), New Rectangle(New Point(0, 00), New Size(60, 22)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If

                Next ie1
            Next ie0

            '--------------------------------------------------

            'ˆÚ“®“步—Í‹ï ‚Q (ˆÚ“®“G‚T‚U ) - (Ú“®“G‚P)
            For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For ie1 As Integer = 0 To 60 - 1
                    If ch_Teki1_1_V3_Val0_0_0_active(ie0, ie1) = 1 Then


                        Dim m As New System.Drawing.Drawing2D.Matrix()
                        ' Same rotation rule as the first loop: 180 plus the heading, in whole
                        ' degrees.
                        m.RotateAt(CInt(180 + ch_Teki1_1_V3_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI), New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1)))

                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.Transform = m

                        'ˆÚ“步—Í‹ï ‚Q
                        If ie0 = ch_Teki1_1_MAX Then
                            ' The 54x54 sprite is centred by a -27, -27 shift, so it turns about
                            ' its own middle.
                            g.DrawImage(PicSt2_Fbs2_6_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V3_Val0_0_0_x(ie0, ie1) - 27, ch_Teki1_1_V3_Val0_0_0_y(ie0, ie1) - 27), New Size(54, 54)), New Rectangle(New Point(0, 00), New Size(54, 54)), GraphicsUnit.Pixel)
                        End If
                        g.Dispose()
                        m.Dispose()
                    End If
                Next ie1
            Next ie0
        End If

    End Sub

    '================================================================================
    Public Sub InitTeki1_1_V3_Val1_0_0()

        ' Resets every slot of the Val1 arrays: each is parked at 3830, 355 with zero speed and
        ' heading, and all timers and flags are cleared, including active.
        For ie0 As Integer = 0 To ch_Teki1_1_MAX
            For ie1 As Integer = 0 To 60 - 1
                ch_Teki1_1_V3_Val1_0_0_x(ie0, ie1) = 3830
                ch_Teki1_1_V3_Val1_0_0_y(ie0, ie1) = 355
                ch_Teki1_1_V3_Val1_0_0_dx(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_dy(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_dr(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_drt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_acnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_stf(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
                ch_Teki1_1_V3_Val1_0_0_active(ie0, ie1) = 0
            Next ie1

            ' Zeroing the per-enemy counter restarts that enemy's 200-frame cycle, so the first
            ' volley comes at count 5.
            ch_Teki1_1_V3_Val1_0_0_cnt(ie0) = 0
        Next ie0

    End Sub

End Class
