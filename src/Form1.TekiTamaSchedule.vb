' Runs one fixed schedule of Set/Move pairs over the ch_Teki1_1 slots, and only while m_Back_No is
' between 1 and 7. Each group has one or more For loops. A loop tests chosen slot indices against
' an inclusive m_GameTime window and a box of allowed ch_Teki1_1_Px and ch_Teki1_1_Py values, and
' calls the group's Set routine with the slot index when every test holds. The group's Move
' routine then runs once with no argument. The only state read here is form fields (m_Back_No,
' m_GameTime, ch_Teki1_1_MAX, ch_Teki1_1_Bkf1_1_Hn1_1_MAX and the Px/Py arrays), and groups run
' strictly in the order written, each Move after its own Set loops.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from form fields, so calling it
    ''' twice in a row repeats every Set test and every Move call.
    ''' </summary>
    Public Sub Put_Teki1_1_Tama_No1()
        ' Both bounds are inclusive. For any other value the whole body is skipped, including
        ' every Move call below, so none of these groups advance while m_Back_No is 0 or 8.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ' One counter is shared by every loop in the method; each For resets it, so no value
            ' carries from one group to the next.
            Dim i As Integer
            For i = 0 To 17
                ' VB And does not short-circuit, so all six comparisons are evaluated even when
                ' the time test already failed. Px(i) and Py(i) are therefore read for every index
                ' a loop names, and each such index must be within both arrays. The window is
                ' inclusive: m_GameTime 600 and 3200 pass, while 599 and 3201 fail.
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_C_V1_Val0_0_0(i)
            Next i
            ' A range like 18 To 18 runs exactly once. Slot 18 gets a wider Px limit than slots 0
            ' to 17: with Px = 1150 it passes here (≤ 1220), but it would fail the ≤ 1080 test
            ' used above.
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_C_V1_Val0_0_0(i)
            Next i
            For i = 24 To 24
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_C_V1_Val0_0_0(i)
            Next i
            ' Runs once, for the slot at index ch_Teki1_1_MAX. Its upper time bound is 7200, so at
            ' m_GameTime = 5000 only this slot can still reach the Set call of this group, because
            ' the 0–17, 18 and 24 loops stop after 3200.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_C_V1_Val0_0_0(i)
            Next i
            ' Runs once per pass whether or not any Set call fired above, so this group's Move
            ' work continues after every slot has left the window.
            MoveTeki1_1_C_V1_Val0_0_0()
            ' Uses the same test as the slot 18 loop of the previous group. A slot 18 that passes
            ' there also passes here, so both Set routines fire in the same pass.
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_C_V1_Val1_0_0(i)
            Next i
            MoveTeki1_1_C_V1_Val1_0_0()
            ' This is the first group with the wider Py band of -160 to 880 instead of 60 to 660.
            ' Px may reach 1340 here.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1340 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V2_Val0_0_0(i)
            Next i
            MoveTeki1_1_V2_Val0_0_0()
            ' Same slot and time window as the loop above, but Px is capped at 1220. A slot 33
            ' with Px = 1300 fires SetTeki1_1_V2_Val0_0_0 but neither this Set nor the MJ one
            ' below.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V2_Val1_0_0(i)
            Next i
            MoveTeki1_1_V2_Val1_0_0()
            ' Identical test to the loop above, so SetTeki1_1_V2_Val1_0_0 and
            ' SetTeki1_1_MJ_V2_Val1_0_0 always fire together for slot 33.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1220 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V2_Val1_0_0(i)
            Next i
            MoveTeki1_1_MJ_V2_Val1_0_0()
            ' The first loop of the V3_Val0 group keeps Py at 60 to 660. Slots 21 to 33, 36 and 37
            ' use the wider -160 to 880 band. Slots 34 and 35 are never tested in this group.
            For i = 18 To 20
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            For i = 21 To 24
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            For i = 25 To 28
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            ' Slots 29 to 33 get the longest window (to 7200) and the widest Px limit of the group
            ' (1450). If ch_Teki1_1_MAX falls in 29 to 33, that slot is also tested again by the
            ' MAX loop below.
            For i = 29 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1450 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            ' Slots 36 and 37 stop at 6200, between the 3200 of the lower slots and the 7200 of
            ' slots 29 to 33.
            For i = 36 To 37
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_V3_Val0_0_0()
            ' The V3_Val1 group uses tighter Px caps than V3_Val0: 1090 for slots 18 and 21–24,
            ' 1190 for slot 33, and 920 for slots 34–35. Slots 21 to 24 may fire until 4200.
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1090 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val1_0_0(i)
            Next i
            For i = 21 To 24
                If m_GameTime >= 600 And m_GameTime <= 4200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1090 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val1_0_0(i)
            Next i
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1190 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val1_0_0(i)
            Next i
            For i = 34 To 35
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 920 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val1_0_0(i)
            Next i
            MoveTeki1_1_V3_Val1_0_0()
            ' Val2 and Val3 use the same test for slot 33, so when one fires the other does too,
            ' each followed by its own Move.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1190 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val2_0_0(i)
            Next i
            MoveTeki1_1_V3_Val2_0_0()
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1190 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V3_Val3_0_0(i)
            Next i
            MoveTeki1_1_V3_Val3_0_0()
            ' The MJ_V3 group takes slots 29–32 and 36–37 only, both up to 6200. Slot 33 and the
            ' MAX slot are not part of it.
            For i = 29 To 32
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1450 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V3_Val0_0_0(i)
            Next i
            ' The Px cap here is 920 against 1450 for slots 29 to 32, so slot 36 at Px = 1000 is
            ' skipped while slot 30 at the same Px fires.
            For i = 36 To 37
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 920 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_V3_Val0_0_0()
            ' The V5_Val0 group tests slots 29–32 and 34–35 with the same box and window, and then
            ' the MAX slot with a window extended to 7200.
            For i = 29 To 32
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V5_Val0_0_0(i)
            Next i
            For i = 34 To 35
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V5_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V5_Val0_0_0(i)
            Next i
            MoveTeki1_1_V5_Val0_0_0()
            ' The V5_Val1, MJ_V5_Val0 and MJ_V5_Val1 groups below all repeat this 29–32 plus MAX
            ' pattern with the same tests. A slot that passes one of them passes all four V5
            ' groups in the same pass.
            For i = 29 To 32
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V5_Val1_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_V5_Val1_0_0(i)
            Next i
            MoveTeki1_1_V5_Val1_0_0()
            For i = 29 To 32
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V5_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V5_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_V5_Val0_0_0()
            For i = 29 To 32
                If m_GameTime >= 600 And m_GameTime <= 6200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V5_Val1_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1210 And ch_Teki1_1_Py(i) >= -160 And ch_Teki1_1_Py(i) <= 880 Then SetTeki1_1_MJ_V5_Val1_0_0(i)
            Next i
            MoveTeki1_1_MJ_V5_Val1_0_0()
            ' The V7 groups allow Px up to 1260 for the low slots and up to 1700 for the MAX slot.
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1260 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V7_Val0_0_0(i)
            Next i
            ' The upper bound comes from ch_Teki1_1_Bkf1_1_Hn1_1_MAX. If that value is below 21
            ' the loop body runs zero times; if it is 24, slots 21 to 24 are tested.
            For i = 21 To ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1260 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V7_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1700 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V7_Val0_0_0(i)
            Next i
            MoveTeki1_1_V7_Val0_0_0()
            ' The MJ_V7 group uses only the MAX slot, with the same box and window as the MAX loop
            ' of V7_Val0 above.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1700 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_V7_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_V7_Val0_0_0()
            ' Same bound and test as the loop at the top of V7_Val0, but slot 18 is left out here.
            For i = 21 To ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1260 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V7_Val1_0_0(i)
            Next i
            MoveTeki1_1_V7_Val1_0_0()
            ' The V9 groups allow Px up to 1780, the widest cap in the method, for slots 29 to 33
            ' and MAX. Slot 24 is capped at 1260 and may fire until 4200.
            For i = 24 To 24
                If m_GameTime >= 600 And m_GameTime <= 4200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1260 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V9_Val0_0_0(i)
            Next i
            For i = 29 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V9_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V9_Val0_0_0(i)
            Next i
            MoveTeki1_1_V9_Val0_0_0()
            ' MJ_V9 tests only the MAX slot, with the same test as the MAX loop just above.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_V9_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_V9_Val0_0_0()
            ' Slots 29 to 33 use the same test as in V9_Val0, so each of them that fires there
            ' also fires here.
            For i = 29 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1780 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V9_Val1_0_0(i)
            Next i
            MoveTeki1_1_V9_Val1_0_0()
            ' The D_V1 group skips slots 7 to 11 and 21 to 24. Slots 19 to 20 and 25 to 28 get a
            ' Px cap of 1150, and slots 25 to 28 may fire until 4200.
            For i = 3 To 6
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_D_V1_Val0_0_0(i)
            Next i
            For i = 12 To 17
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_D_V1_Val0_0_0(i)
            Next i
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_D_V1_Val0_0_0(i)
            Next i
            For i = 19 To 20
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1150 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_D_V1_Val0_0_0(i)
            Next i
            For i = 25 To 28
                If m_GameTime >= 600 And m_GameTime <= 4200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1150 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_D_V1_Val0_0_0(i)
            Next i
            MoveTeki1_1_D_V1_Val0_0_0()
            ' The U_V1 group covers only slots 3–6 and 12–17, with the same test as the matching
            ' D_V1 loops. Those slots fire D_V1 and U_V1 together.
            For i = 3 To 6
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_U_V1_Val0_0_0(i)
            Next i
            For i = 12 To 17
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_U_V1_Val0_0_0(i)
            Next i
            MoveTeki1_1_U_V1_Val0_0_0()
            ' V18_108_En_Val0 covers slots 0 to 17 and the MAX slot. The groups that follow, up to
            ' the last MJ_V18 one, test only the MAX slot.
            For i = 0 To 17
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val0_0_0(i)
            Next i
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val0_0_0(i)
            Next i
            MoveTeki1_1_V18_108_En_Val0_0_0()
            ' Every V18_108_En and MJ_V18_108_En group from here to the one with Val4 uses the
            ' identical MAX slot test. A passing MAX slot fires them all in the listed order, with
            ' each Set followed at once by its Move.
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val1_0_0(i)
            Next i
            MoveTeki1_1_V18_108_En_Val1_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val2_0_0(i)
            Next i
            MoveTeki1_1_V18_108_En_Val2_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_V18_108_En_Val2_0_0(i)
            Next i
            MoveTeki1_1_MJ_V18_108_En_Val2_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val3_0_0(i)
            Next i
            MoveTeki1_1_V18_108_En_Val3_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_V18_108_En_Val3_0_0(i)
            Next i
            MoveTeki1_1_MJ_V18_108_En_Val3_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_V18_108_En_Val4_0_0(i)
            Next i
            MoveTeki1_1_V18_108_En_Val4_0_0()
            For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_V18_108_En_Val4_0_0(i)
            Next i
            MoveTeki1_1_MJ_V18_108_En_Val4_0_0()
            ' The Bw_U_V1 group tests slots 3–6, 12–17 and 18–19 until 3200, and slots 24, 25 and
            ' 27 until 4200. The Px cap of 1080 is the same for all of them.
            For i = 3 To 6
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val0_0_0(i)
            Next i
            For i = 12 To 17
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val0_0_0(i)
            Next i
            For i = 18 To 19
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val0_0_0(i)
            Next i
            For i = 24 To 25
                If m_GameTime >= 600 And m_GameTime <= 4200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val0_0_0(i)
            Next i
            For i = 27 To 27
                If m_GameTime >= 600 And m_GameTime <= 4200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val0_0_0(i)
            Next i
            MoveTeki1_1_Bw_U_V1_Val0_0_0()
            ' Bw_U_V1_Val1 and Val2 each test only slot 18, with the same test as its Val0 loop,
            ' so all three fire together for slot 18.
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val1_0_0(i)
            Next i
            MoveTeki1_1_Bw_U_V1_Val1_0_0()
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_U_V1_Val2_0_0(i)
            Next i
            MoveTeki1_1_Bw_U_V1_Val2_0_0()
            ' The Bw_D_V1 group names slots 18, 20, 24, 26 and 28 one at a time, skipping 19,
            ' 21–23, 25 and 27. Slot 18 alone has a Px cap of 1090 instead of 1080.
            For i = 3 To 6
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 12 To 17
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 18 To 18
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1090 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 20 To 20
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 24 To 24
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 26 To 26
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            For i = 28 To 28
                If m_GameTime >= 600 And m_GameTime <= 3200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1080 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_Bw_D_V1_Val0_0_0(i)
            Next i
            MoveTeki1_1_Bw_D_V1_Val0_0_0()
            ' The BW groups below test only slot 33, with Px up to 1070 and the window to 7200.
            ' Every group from here to the end shares this exact test, so they all fire together
            ' in the order written.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_BW_U_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_BW_U_V3_Val0_0_0()
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_BW_U_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_BW_U_V3_Val0_0_0()
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_BW_D_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_BW_D_V3_Val0_0_0()
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_MJ_BW_D_V3_Val0_0_0(i)
            Next i
            MoveTeki1_1_MJ_BW_D_V3_Val0_0_0()
            ' BW_D_V3 Val1 and Val2 follow Val0 and its MJ variant with the same slot 33 test. A
            ' passing slot 33 fires each of them once per pass.
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_BW_D_V3_Val1_0_0(i)
            Next i
            MoveTeki1_1_BW_D_V3_Val1_0_0()
            For i = 33 To 33
                If m_GameTime >= 600 And m_GameTime <= 7200 And ch_Teki1_1_Px(i) >= 100 And ch_Teki1_1_Px(i) <= 1070 And ch_Teki1_1_Py(i) >= 60 And ch_Teki1_1_Py(i) <= 660 Then SetTeki1_1_BW_D_V3_Val2_0_0(i)
            Next i
            ' This is the last Move call. It still runs when slot 33 is out of range, like every
            ' Move in this method.
            MoveTeki1_1_BW_D_V3_Val2_0_0()
        End If
    End Sub
End Class
