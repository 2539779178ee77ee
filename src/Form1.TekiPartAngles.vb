' Drives looping per-index counters that step other per-index values up and down, giving repeating
' triangle-shaped swings or a wrapping count. Each routine takes an array index and acts only
' while ch_Teki1_1_Px at that index lies inside a fixed inclusive window. Inside the window it
' advances one phase counter, applies the step chosen by the counter's range, and resets the
' counter to 0 once it passes its last phase. Outside the window nothing changes, so a cycle
' pauses and later resumes where it stopped. Kaihei2_6 and Kaihei2_8 share ch_Teki1_1_Rt1_1
' through Rt1_6 for a given index.
Option Explicit On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form




    ''' <summary>
    ''' Chain effect: ch_Teki1_1_Rt1_2 through Rt1_6 each rise by 10 in turn, then fall by 10 in
    ''' reverse order, so a full 201-call cycle leaves every one back at its starting value.
    ''' </summary>
    Public Sub Teki1_1_Kaihei2_6(ByVal ti1_1 As Integer)


        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then


            ' Phases are 20 calls wide and only the first 10 calls of each act; calls 11-20, 31-40
            ' and so on change nothing, which spaces out successive links of the chain.
            ch_Teki1_1_Rt1_1(ti1_1) += 1



            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If

            ' From call 101 the chain unwinds from Rt1_6 back to Rt1_2, each link losing the 10 it
            ' gained.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If



            ' Call 201 applies no step; resetting to 0 makes the next call start again at phase 1.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0
            End If

        End If

    End Sub




    ''' <summary>
    ''' ch_Teki1_1_Rt1_10 follows a triangle wave of amplitude 20 over 41 calls: from start S it
    ''' climbs to S+20 (calls 1-10), falls to S-20 (11-30), then returns to S (31-40).
    ''' </summary>
    Public Sub Teki1_1_Kaihei9_10(ByVal ti1_1 As Integer)


        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then


            ch_Teki1_1_Rt1_9(ti1_1) += 1
            If ch_Teki1_1_Rt1_9(ti1_1) >= 1 And ch_Teki1_1_Rt1_9(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If


            If ch_Teki1_1_Rt1_9(ti1_1) >= 11 And ch_Teki1_1_Rt1_9(ti1_1) <= 20 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2
            End If


            If ch_Teki1_1_Rt1_9(ti1_1) >= 21 And ch_Teki1_1_Rt1_9(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_10(ti1_1) -= 2
            End If


            If ch_Teki1_1_Rt1_9(ti1_1) >= 31 And ch_Teki1_1_Rt1_9(ti1_1) <= 40 Then
                ch_Teki1_1_Rt1_10(ti1_1) += 2
            End If


            If ch_Teki1_1_Rt1_9(ti1_1) >= 41 Then
                ch_Teki1_1_Rt1_9(ti1_1) = 0
            End If

        End If

    End Sub


    ''' <summary>
    ''' Longer form of Kaihei2_6 over Rt1_2 through Rt1_8 with the window widened to 1160; each
    ''' value gains 10 then loses 10 in reverse order, a full cycle taking 281 calls.
    ''' </summary>
    Public Sub Teki1_1_Kaihei2_8(ByVal ti1_1 As Integer)


        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1160 Then


            ch_Teki1_1_Rt1_1(ti1_1) += 1
            If ch_Teki1_1_Rt1_1(ti1_1) >= 1 And ch_Teki1_1_Rt1_1(ti1_1) <= 10 Then
                ch_Teki1_1_Rt1_2(ti1_1) += 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 21 And ch_Teki1_1_Rt1_1(ti1_1) <= 30 Then
                ch_Teki1_1_Rt1_3(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 41 And ch_Teki1_1_Rt1_1(ti1_1) <= 50 Then
                ch_Teki1_1_Rt1_4(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 61 And ch_Teki1_1_Rt1_1(ti1_1) <= 70 Then
                ch_Teki1_1_Rt1_5(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 81 And ch_Teki1_1_Rt1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rt1_6(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 101 And ch_Teki1_1_Rt1_1(ti1_1) <= 110 Then
                ch_Teki1_1_Rt1_7(ti1_1) += 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 121 And ch_Teki1_1_Rt1_1(ti1_1) <= 130 Then
                ch_Teki1_1_Rt1_8(ti1_1) += 1
            End If


            ' Unwinding starts here with Rt1_8, mirroring the rising phases in reverse.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 141 And ch_Teki1_1_Rt1_1(ti1_1) <= 150 Then
                ch_Teki1_1_Rt1_8(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 161 And ch_Teki1_1_Rt1_1(ti1_1) <= 170 Then
                ch_Teki1_1_Rt1_7(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 181 And ch_Teki1_1_Rt1_1(ti1_1) <= 190 Then
                ch_Teki1_1_Rt1_6(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 201 And ch_Teki1_1_Rt1_1(ti1_1) <= 210 Then
                ch_Teki1_1_Rt1_5(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rt1_1(ti1_1) >= 221 And ch_Teki1_1_Rt1_1(ti1_1) <= 230 Then
                ch_Teki1_1_Rt1_4(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 241 And ch_Teki1_1_Rt1_1(ti1_1) <= 250 Then
                ch_Teki1_1_Rt1_3(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rt1_1(ti1_1) >= 261 And ch_Teki1_1_Rt1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rt1_2(ti1_1) -= 1
            End If

            ' Call 281 applies no step; the restart lets Rt1_2 begin rising again on the next
            ' call.
            If ch_Teki1_1_Rt1_1(ti1_1) >= 281 Then
                ch_Teki1_1_Rt1_1(ti1_1) = 0

            End If

        End If

    End Sub


    ''' <summary>
    ''' ch_Teki1_1_Rot1_2 moves one unit per call: up 90 over calls 1-90, down 180 over 91-270, up
    ''' 90 over 271-360, so it ranges from start-90 to start+90 and is back at start when the
    ''' counter resets on call 361.
    ''' </summary>
    Public Sub Tama1_1_KakuDo2(ByVal ti1_1 As Integer)
        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rot1_1(ti1_1) += 1

            If ch_Teki1_1_Rot1_1(ti1_1) >= 1 And ch_Teki1_1_Rot1_1(ti1_1) <= 90 Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If


            If ch_Teki1_1_Rot1_1(ti1_1) >= 91 And ch_Teki1_1_Rot1_1(ti1_1) <= 180 Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rot1_1(ti1_1) >= 181 And ch_Teki1_1_Rot1_1(ti1_1) <= 270 Then
                ch_Teki1_1_Rot1_2(ti1_1) -= 1
            End If


            If ch_Teki1_1_Rot1_1(ti1_1) >= 271 And ch_Teki1_1_Rot1_1(ti1_1) <= 360 Then
                ch_Teki1_1_Rot1_2(ti1_1) += 1
            End If


            If ch_Teki1_1_Rot1_1(ti1_1) >= 361 Then
                ch_Teki1_1_Rot1_1(ti1_1) = 0
            End If

        End If

    End Sub


    ''' <summary>
    ''' Plain wrapping counter: ch_Teki1_1_Rot1_3 counts upward and returns to 0 on reaching 360, so
    ''' starting from 0 it cycles through 0 to 359.
    ''' </summary>
    Public Sub Enkei1_1_KakuDo2(ByVal ti1_1 As Integer)
        If ch_Teki1_1_Px(ti1_1) >= -260 And ch_Teki1_1_Px(ti1_1) <= 1040 Then

            ch_Teki1_1_Rot1_3(ti1_1) += 1

            ' Reset is at 360 rather than one past the last phase as elsewhere, so the value 360
            ' is never kept.
            If ch_Teki1_1_Rot1_3(ti1_1) >= 360 Then
                ch_Teki1_1_Rot1_3(ti1_1) = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same triangle shape as Tama1_1_KakuDo2 with amplitude 20: ch_Teki1_1_Rtk1_2 rises 20, falls
    ''' 40, then rises 20 over an 81-call cycle.
    ''' </summary>
    Public Sub RoboFoot1_1_KakuDo2(ByVal ti1_1 As Integer)
        ' This window, -660 to 1940, is wider than the -260 to 1040 used by the other routines.
        If ch_Teki1_1_Px(ti1_1) >= -660 And ch_Teki1_1_Px(ti1_1) <= 1940 Then
            ch_Teki1_1_Rtk1_1(ti1_1) += 1

            If ch_Teki1_1_Rtk1_1(ti1_1) >= 1 And ch_Teki1_1_Rtk1_1(ti1_1) <= 20 Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If


            If ch_Teki1_1_Rtk1_1(ti1_1) >= 21 And ch_Teki1_1_Rtk1_1(ti1_1) <= 40 Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rtk1_1(ti1_1) >= 41 And ch_Teki1_1_Rtk1_1(ti1_1) <= 60 Then
                ch_Teki1_1_Rtk1_2(ti1_1) -= 1
            End If

            If ch_Teki1_1_Rtk1_1(ti1_1) >= 61 And ch_Teki1_1_Rtk1_1(ti1_1) <= 80 Then
                ch_Teki1_1_Rtk1_2(ti1_1) += 1
            End If

            If ch_Teki1_1_Rtk1_1(ti1_1) >= 81 Then
                ch_Teki1_1_Rtk1_1(ti1_1) = 0
            End If

        End If
    End Sub


End Class
