' Keeps the state of one enemy type as parallel arrays, with one index per slot. InitTeki1_1
' clears every slot and marks it free. PutTeki1_1p then claims one chosen slot: it stores a
' position and deltas, zeroes that slot's counters and marks it active. A slot must be free
' (Active 0) before PutTeki1_1p will place anything in it, so the arrays must be initialised
' before any Put call.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ' タイプ_01_01
    Public Sub InitTeki1_1()
        Dim a As Integer
        ' The bound is inclusive, so every array needs at least ch_Teki1_1_MAX + 1 elements.
        For a = 0 To ch_Teki1_1_MAX
            ' Every slot is given the same fixed position 5550,345 and zero deltas, whether or not
            ' it was in use before.
            ch_Teki1_1_Px(a) = 5550
            ch_Teki1_1_Py(a) = 345
            ch_Teki1_1_Dx(a) = 0
            ch_Teki1_1_Dy(a) = 0
            ch_Teki1_1_BonBon(a) = 0
            ch_Teki1_1_BonBon_Cnt(a) = 0
            ' Active 0 marks the slot as free, which is the only state in which PutTeki1_1p will
            ' write to it.
            ch_Teki1_1_Active(a) = 0

            ' The remaining per-slot counters and values are zeroed so no slot keeps anything from
            ' an earlier run.
            ch_Teki1_1_Mrt1_1(a) = 0
            ch_Teki1_1_Mr1_1(a) = 0
            ch_Teki1_1_Drt1_1(a) = 0
            ch_Teki1_1_Dr1_1(a) = 0
            ch_Teki1_1_Drt1_1(a) = 0
            ch_Teki1_1_Dr1_1(a) = 0
            ch_Teki1_1_Rt1_1(a) = 0
            ch_Teki1_1_Rot1_1(a) = 0
            ch_Teki1_1_Rt1_2(a) = 0
            ch_Teki1_1_Rot1_2(a) = 0
            ch_Teki1_1_Rt1_3(a) = 0
            ch_Teki1_1_Rot1_3(a) = 0
            ch_Teki1_1_Rt1_4(a) = 0
            ch_Teki1_1_Rt1_5(a) = 0
            ch_Teki1_1_Rt1_6(a) = 0
            ch_Teki1_1_Rt1_7(a) = 0
            ch_Teki1_1_Rt1_8(a) = 0
            ch_Teki1_1_Rt1_9(a) = 0
            ch_Teki1_1_Rt1_10(a) = 0
            ch_Teki1_1_Rt1_11(a) = 0
            ch_Teki1_1_Rt1_12(a) = 0
            ch_Teki1_1_Rt1_13(a) = 0
            ch_Teki1_1_Rt1_14(a) = 0
            ch_Teki1_1_Rt1_15(a) = 0
            ch_Teki1_1_Rt1_16(a) = 0
            ch_Teki1_1_Rt1_17(a) = 0
            ch_Teki1_1_Rt1_18(a) = 0
            ch_Teki1_1_Rtk1_1(a) = 0
            ch_Teki1_1_Rtk1_2(a) = 0
            ch_Teki1_1_Rtk1_3(a) = 0
            ch_Teki1_1_Rtk1_4(a) = 0
            ch_Teki1_1_Rtk1_5(a) = 0
            ch_Teki1_1_Rtk1_6(a) = 0
            ch_Teki1_1_Rtk1_7(a) = 0
            ch_Teki1_1_Rtk1_8(a) = 0
            ch_Teki1_1_Sxyt1_1(a) = 0
            ch_Teki1_1_Sx1_1(a) = 0
            ch_Teki1_1_Sx1_2(a) = 0
            ch_Teki1_1_Sy1_1(a) = 0
            ch_Teki1_1_Sy1_2(a) = 0
            ch_Teki1_1_BkfCt1_1(a) = 0
            ch_Teki1_1_BkfCnt1_1(a) = 0
        Next a
    End Sub
    ''' <summary>
    ''' The caller chooses the slot. If that slot is already active, the call does nothing, and no
    ''' other slot is tried. ti1_1 must lie in 0..ch_Teki1_1_MAX or the array access throws. For
    ''' example, PutTeki1_1p(3, 100, 200, -2, 0) on a free slot 3 stores position 100,200 and deltas
    ''' -2,0. A repeat call while slot 3 is active leaves it unchanged.
    ''' </summary>
    Public Sub PutTeki1_1p(ti1_1 As Integer, PUT_PX As Integer, PUT_PY As Integer, ADD_DX As Integer, ADD_DY As Integer)
        If ch_Teki1_1_Active(ti1_1) = 0 Then
            ch_Teki1_1_Px(ti1_1) = PUT_PX
            ch_Teki1_1_Py(ti1_1) = PUT_PY
            ch_Teki1_1_Dx(ti1_1) = ADD_DX
            ch_Teki1_1_Dy(ti1_1) = ADD_DY

            ' Zeroing these fields means the new enemy does not inherit counters from the slot's
            ' previous occupant.
            ch_Teki1_1_Mrt1_1(ti1_1) = 0
            ch_Teki1_1_Mr1_1(ti1_1) = 0
            ch_Teki1_1_Drt1_1(ti1_1) = 0
            ch_Teki1_1_Dr1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_1(ti1_1) = 0
            ch_Teki1_1_Rot1_1(ti1_1) = 0
            ch_Teki1_1_Rt1_2(ti1_1) = 0
            ch_Teki1_1_Rot1_2(ti1_1) = 0
            ch_Teki1_1_Rt1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_3(ti1_1) = 0
            ch_Teki1_1_Rot1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_4(ti1_1) = 0
            ch_Teki1_1_Rt1_5(ti1_1) = 0
            ch_Teki1_1_Rt1_6(ti1_1) = 0
            ch_Teki1_1_Rt1_7(ti1_1) = 0
            ch_Teki1_1_Rt1_8(ti1_1) = 0
            ch_Teki1_1_Rt1_9(ti1_1) = 0
            ch_Teki1_1_Rt1_10(ti1_1) = 0
            ch_Teki1_1_Rt1_11(ti1_1) = 0
            ch_Teki1_1_Rt1_12(ti1_1) = 0
            ch_Teki1_1_Rt1_13(ti1_1) = 0
            ch_Teki1_1_Rt1_14(ti1_1) = 0
            ch_Teki1_1_Rt1_15(ti1_1) = 0
            ch_Teki1_1_Rt1_16(ti1_1) = 0
            ch_Teki1_1_Rt1_17(ti1_1) = 0
            ch_Teki1_1_Rt1_18(ti1_1) = 0
            ch_Teki1_1_Rtk1_1(ti1_1) = 0
            ch_Teki1_1_Rtk1_2(ti1_1) = 0
            ch_Teki1_1_Rtk1_3(ti1_1) = 0
            ch_Teki1_1_Rtk1_4(ti1_1) = 0
            ch_Teki1_1_Rtk1_5(ti1_1) = 0
            ch_Teki1_1_Rtk1_6(ti1_1) = 0
            ch_Teki1_1_Rtk1_7(ti1_1) = 0
            ch_Teki1_1_Rtk1_8(ti1_1) = 0
            ch_Teki1_1_Sxyt1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_1(ti1_1) = 0
            ch_Teki1_1_Sx1_2(ti1_1) = 0
            ch_Teki1_1_Sy1_1(ti1_1) = 0
            ch_Teki1_1_Sy1_2(ti1_1) = 0
            ch_Teki1_1_BkfCt1_1(ti1_1) = 0
            ch_Teki1_1_BkfCnt1_1(ti1_1) = 0
            ch_Teki1_1_BonBon(ti1_1) = 0
            ch_Teki1_1_BonBon_Cnt(ti1_1) = 0
            ' Active is set last, after every other field of the slot has been written.
            ch_Teki1_1_Active(ti1_1) = 1
        End If
    End Sub
End Class
