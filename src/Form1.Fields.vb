Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Media
Imports System.Security.Cryptography

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent builds the designer's controls and must stay first in this body. Every
    ''' field initializer above has already run by this point, including all the array allocations
    ''' and the Random, so code inside InitializeComponent can already read them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    '---------------------------------------------------
    Dim m_Back_No As Integer = 0

    ''' <summary>
    ''' Dim at class level declares a Private field, so this field and the others declared here can
    ''' be read and written by any Form1 method but not from outside the form. The ★ note beside it
    ''' lists 1 and 2, yet the Integer type accepts any whole number, so nothing in the declaration
    ''' rejects other values.
    ''' </summary>
    Dim m_Game_No As Integer = 1 '★　1 New 2 
    ''' <summary>
    ''' Starts at 1, the same as m_Game_No, but the two are independent fields. Assigning one does
    ''' not change the other, so code that needs them to agree must set both.
    ''' </summary>
    Dim m_Jiki_No As Integer = 1 '★　1 3D-1     2
    ''' <summary>
    ''' Starts at 10. It is a plain Integer with no range attached, so the declaration itself stops
    ''' neither a decrement below zero nor any other value.
    ''' </summary>
    Dim m_Jiki_Suu As Integer = 10
    Dim m_Jiki_Suu_Gage_On As Integer = 1
    ''' <summary>
    ''' m_Lock_Mk and m_Lock_Mk_No both start at 1, and so do m_Laser_On and m_Laser_On_No two lines
    ''' below. Each is its own field, so keeping a pair in agreement means writing both members.
    ''' </summary>
    Dim m_Lock_Mk As Integer = 1
    Dim m_Lock_Mk_No As Integer = 1
    Dim m_Laser_On As Integer = 1
    Dim m_Laser_On_No As Integer = 1
    ''' <summary>
    ''' The starting value is -1600, not 0, so it must rise by 1600 before it reaches zero.
    ''' </summary>
    Dim m_GameTime As Integer = -1600

    ''' <summary>
    ''' Integer tops out at 2,147,483,647. Visual Basic checks integer overflow by default, so
    ''' adding past that limit throws OverflowException instead of wrapping. The same limit applies
    ''' to the high score and the counters below.
    ''' </summary>
    Dim m_Score As Integer = 0
    ''' <summary>
    ''' Starts at 0 like m_Score, so the first positive score is strictly greater than the starting
    ''' high score. Both are Integer, so comparing them needs no conversion.
    ''' </summary>
    Dim m_HiScore As Integer = 0
    ''' <summary>
    ''' The three p-suffixed score fields and the three p-suffixed high-score fields below each
    ''' start at 0. They are stored apart from m_Score and m_HiScore, and nothing here ties their
    ''' values, or their sum, to the main score.
    ''' </summary>
    Dim m_Score_p1 As Integer = 0
    Dim m_Score_p2 As Integer = 0
    Dim m_Score_p3 As Integer = 0
    Dim m_HiScore_p1 As Integer = 0
    Dim m_HiScore_p2 As Integer = 0
    Dim m_HiScore_p3 As Integer = 0
    ''' <summary>
    ''' m_Score_On starts at 1. As an Integer flag it follows the same rule as the settings further
    ''' down: a test written as "= 1" does not match a stored True, which is -1.
    ''' </summary>
    Dim m_Score_On As Integer = 1
    ''' <summary>
    ''' These counters start at zero and are separate from the score. They follow the same Integer
    ''' overflow rule.
    ''' </summary>
    Dim m_Gekituisuu As Integer = 0
    Dim m_Itemusuu As Integer = 0
    Dim m_CoinItemusuu As Integer = 0
    Dim m_Bladesuu As Integer = 0
    ''' <summary>
    ''' m_Totalsuu starts at 0 like the four counters above it. It is a separate field, so it does
    ''' not change when they do unless code updates it as well.
    ''' </summary>
    Dim m_Totalsuu As Integer = 0

    ''' <summary>
    ''' This field has no As clause, so at class level it is typed Object, not Integer, and
    ''' arithmetic on it is late-bound. The same holds for HG768, BW1280, BH720 and m_Filter_On.
    ''' </summary>
    Dim WG1366 = 1366 '★★★
    Dim HG768 = 768 '★★★
    ''' <summary>
    ''' The starting value is read from B1280 while the form is being constructed. B1280 therefore
    ''' has to be reachable from a field initializer at that moment; BH720 on the next line depends
    ''' on B720 in the same way.
    ''' </summary>
    Dim BW1280 = B1280  '★★hoge
    Dim BH720 = B720  '★★hoge

    ''' <summary>
    ''' Of the values grouped here, Suu1000 starts at 1450, igs1_1 at 2 and D2_1D at 1, while
    ''' igs_max1_1 and iwfs1_1 start at 0.
    ''' </summary>
    Dim Suu1000 As Integer = 1450
    Dim igs1_1 As Integer = 2
    Dim igs_max1_1 As Integer = 0
    Dim iwfs1_1 As Integer = 0
    Dim D2_1D As Integer = 1

    Dim Tenmetu As Integer = 0

    ''' <summary>
    ''' Settings are Integer flags, not Boolean, and the values here are the startup settings. Tests
    ''' must compare numbers. Storing the Boolean True into one of these gives -1, not 1, so a test
    ''' for 1 would fail.
    ''' </summary>
    Dim m_SpeedUp_On As Integer = 1
    ''' <summary>
    ''' m_Shot_Bakuen_On and m_Teki_Bakuen_On start at 1 and m_Muteki_On at 0. A test written as "If
    ''' flag Then" treats any nonzero value, 1 or -1, as true. A test written as "= 1" accepts only
    ''' 1.
    ''' </summary>
    Dim m_Shot_Bakuen_On As Integer = 1
    Dim m_Teki_Bakuen_On As Integer = 1
    Dim m_Muteki_On As Integer = 0
    ''' <summary>
    ''' Click_Shot_No and Click_Jiki_No start at 0, while m_Jiki_No starts at 1. They are stored
    ''' separately, so a value written to one is not seen through the other.
    ''' </summary>
    Dim Click_Shot_No As Integer = 0
    Dim Click_Jiki_No As Integer = 0

    ''' <summary>
    ''' m_Gage_On starts at 0, while m_Jiki_Suu_Gage_On above starts at 1; the two are distinct
    ''' fields with different startup values.
    ''' </summary>
    Dim m_Gage_On As Integer = 0

    Dim m_W_Back_02_On As Integer = 1

    ''' <summary>
    ''' On_Cnt, On_Px and On_Py all start at 0, so until something writes them the Px and Py pair
    ''' reads as (0, 0).
    ''' </summary>
    Dim On_Cnt As Integer = 0
    Dim On_Px As Integer = 0
    Dim On_Py As Integer = 0
    ''' <summary>
    ''' m_Di_Blend_On is a typed Integer starting at 0, unlike m_Filter_On just below, which has no
    ''' As clause.
    ''' </summary>
    Dim m_Di_Blend_On As Integer = 0

    ''' <summary>
    ''' With no As clause this field is Object holding a boxed 0, and comparisons with it are
    ''' late-bound.
    ''' </summary>
    Dim m_Filter_On = 0

    ''' <summary>
    ''' m_Game_Level and m_Jiki_Lock_Laser_Level both start at 3. Their ★ notes repeat the ones
    ''' beside m_Game_No and m_Jiki_No, but these are different fields with different starting
    ''' values.
    ''' </summary>
    Dim m_Game_Level As Integer = 3 '★　1 New 2 
    Dim m_Jiki_Lock_Laser_Level As Integer = 3 '★　1 3D-1     2

    Dim m_Itemu_On As Integer = 1

    ''' <summary>
    ''' m_Item_Level starts at 5, above the two level fields just before it, which start at 3.
    ''' m_Itemu_On above starts at 1.
    ''' </summary>
    Dim m_Item_Level As Integer = 5

    ''' <summary>
    ''' m_Mouse_Play_On starts at 1 and m_AutoPlay_On at 0. They are independent Integer flags, so
    ''' nothing in these declarations stops both from being nonzero at once.
    ''' </summary>
    Dim m_Mouse_Play_On As Integer = 1

    Dim m_AutoPlay_On As Integer = 0

    ''' <summary>
    ''' Key states are Integer, so assigning a Boolean stores True as -1 and False as 0.
    ''' </summary>
    Dim Keys_Up As Integer = 0
    Dim Keys_Down As Integer = 0
    Dim Keys_Left As Integer = 0
    Dim Keys_Right As Integer = 0

    ''' <summary>
    ''' m_4_FramCg_On and m_Kz_Staff_Roll_On start at 1 and m_Version_No at 0.
    ''' </summary>
    Dim m_4_FramCg_On As Integer = 1

    Dim m_Kz_Staff_Roll_On As Integer = 1

    Dim m_Version_No As Integer = 0

    ''' <summary>
    ''' Visual Basic array bounds are inclusive, so (249) gives 250 slots, 0 to 249. Every
    ''' ch_Jiki1_1_Shot1_1 array shares that bound, and one index names the same shot in each of
    ''' them. Resizing one of these arrays means resizing all of them.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Px(249) As Integer
    ''' <summary>
    ''' One shot occupies the same index i in Px, Py, Dx, Dy, Active, Stf, Ant, Drt and Dr. .NET
    ''' fills new numeric arrays with zeros, so at startup every slot has Active equal to 0 and a
    ''' position of (0, 0).
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Py(249) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dx(249) As Integer
    Dim ch_Jiki1_1_Shot1_1_Dy(249) As Integer
    ''' <summary>
    ''' Valid indices run from 0 to 249. An index of 250 or a negative index throws
    ''' IndexOutOfRangeException instead of wrapping, which matters for any counter that walks the
    ''' slots and steps past the last one.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Active(249) As Integer
    Dim ch_Jiki1_1_Shot1_1_Stf(249) As Integer
    ''' <summary>
    ''' The index order here is (shot, 0 to 56), the reverse of the Stb1_1 arrays below, which put
    ''' the 56 bound first. A loop copied between the two must swap its indices.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Stb(249, 56) As Integer
    ''' <summary>
    ''' This is a single value, not an array, so one number serves all 250 shot slots.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_No As Integer = 0
    ''' <summary>
    ''' Ant and Drt share the 0-to-249 bound of the other ch_Jiki1_1_Shot1_1 arrays, so any slot
    ''' index valid in Px is valid here too.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Ant(249) As Integer
    Dim ch_Jiki1_1_Shot1_1_Drt(249) As Integer
    ''' <summary>
    ''' Dr is Double while Px, Py, Dx and Dy are Integer, so a value carried from Dr into one of
    ''' those is rounded to a whole number.
    ''' </summary>
    Dim ch_Jiki1_1_Shot1_1_Dr(249) As Double
    '-------- 
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Px(56, 249, 7) As Integer
    ''' <summary>
    ''' Each Stb1_1_Shot1_1 array holds 57 × 250 × 8 = 114,000 Integers, which is 456,000 bytes at 4
    ''' bytes each, so the six arrays take 2,736,000 bytes. Arrays of 85,000 bytes or more go on the
    ''' .NET large object heap, and all six are allocated while the form is constructed.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Py(56, 249, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dx(56, 249, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Dy(56, 249, 7) As Integer
    ''' <summary>
    ''' Indices are (0 to 56, 0 to 249, 0 to 7). The first bound matches the 56 used by the
    ''' ch_Teki1_1 arrays, and the middle one matches the 249 of the single-shot arrays, so an index
    ''' pair taken from those arrays addresses a valid entry here.
    ''' </summary>
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Active(56, 249, 7) As Integer
    Dim ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(56, 249, 7) As Integer
    '-------- 
    Dim ch_Jiki1_1_Op1_1_Px(3) As Integer
    ''' <summary>
    ''' The Op1_1 arrays use bound 3, so each has four entries, 0 to 3. Index 4 throws, and every
    ''' Op1_1 array down to Active shares this bound.
    ''' </summary>
    Dim ch_Jiki1_1_Op1_1_Py(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Dx(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Dy(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Drt(3) As Integer
    '--- 
    Dim ch_Jiki1_1_Op1_1_Dr(3) As Integer
    ''' <summary>
    ''' ch_Jiki1_1_Op1_1_Dr, just above, is Integer, while the Dr and dr arrays of the shots and
    ''' effect groups are Double. A fractional value stored into the Op1_1 one keeps no fraction.
    ''' </summary>
    Dim ch_Jiki1_1_Op1_1_Sx1_1(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Sx1_2(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Sy1_1(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Sy1_2(3) As Integer
    ''' <summary>
    ''' BkfCt1_1 pairs with BkfCnt1_1, and BkfCt1_2 with BkfCnt1_2. Each array is separate, so they
    ''' all start at 0 but change only where code writes each one.
    ''' </summary>
    Dim ch_Jiki1_1_Op1_1_BkfCt1_1(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BkfCnt1_1(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BkfCt1_2(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BkfCnt1_2(3) As Integer
    ''' <summary>
    ''' BonBon pairs with BonBon_Cnt and BonBon2 with BonBon2_Cnt. The same bonbon and bonbon_cnt
    ''' pairing recurs in the effect and ch_Teki1_1 groups below, there with lowercase names.
    ''' </summary>
    Dim ch_Jiki1_1_Op1_1_BonBon(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BonBon_Cnt(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BonBon2(3) As Integer
    Dim ch_Jiki1_1_Op1_1_BonBon2_Cnt(3) As Integer
    ''' <summary>
    ''' Acnt and Acn, then Bmnt and Bmn, follow the same two-array pattern, one value per Op1_1
    ''' index from 0 to 3.
    ''' </summary>
    Dim ch_Jiki1_1_Op1_1_Acnt(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Acn(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Bmnt(3) As Integer
    Dim ch_Jiki1_1_Op1_1_Bmn(3) As Integer
    'cn2_1
    Dim ch_Jiki1_1_Op1_1_Active(3) As Integer
    'End Op
    '---------------


    '  爆発エフェクト
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_x(128) As Integer
    ''' <summary>
    ''' Bound 128 gives 129 entries, 0 to 128. A loop meant to reach every entry must run To 128.
    ''' The x and y positions here are Integer, unlike the C_V1 and later groups, whose x and y are
    ''' Double.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_y(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dx(128) As Integer
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dy(128) As Integer
    '------
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_dr(128) As Double
    '-------
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_drt(128) As Integer
    ''' <summary>
    ''' acnt, bonbon and bonbon_cnt use the same single index as x and y, so entry i in each of
    ''' these arrays belongs to the same entry i of x and y.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_acnt(128) As Integer '★★★.
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon(128) As Integer '★★★.
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_bonbon_cnt(128) As Integer '★★★.
    ''' <summary>
    ''' active starts at 0 for all 129 entries.
    ''' </summary>
    Dim ch_Jiki1_1_Bakuhatuen1_1_0_active(128) As Integer

    '--- 
    Dim ch_Teki1_1_Px(56) As Integer
    ''' <summary>
    ''' The ch_Teki1_1 arrays use bound 56, so each has 57 entries, 0 to 56. The same 56 is the
    ''' first bound of each two-dimensional ch_Teki1_1 and ch_Item1_1 array, so one index selects
    ''' the matching row in all of them.
    ''' </summary>
    Dim ch_Teki1_1_Py(56) As Integer
    Dim ch_Teki1_1_Dx(56) As Integer
    Dim ch_Teki1_1_Dy(56) As Integer
    Dim ch_Teki1_1_BonBon(56) As Integer
    Dim ch_Teki1_1_BonBon_Cnt(56) As Integer
    ''' <summary>
    ''' Active starts at 0 for all 57 entries. BonBon and BonBon_Cnt just above pair up as in the
    ''' Op1_1 arrays.
    ''' </summary>
    Dim ch_Teki1_1_Active(56) As Integer
    ''' <summary>
    ''' Mrt1_1 with Mr1_1 and Drt1_1 with Dr1_1 form two pairs. Here Dr1_1 is Integer, while the dr
    ''' arrays of the later groups are Double.
    ''' </summary>
    Dim ch_Teki1_1_Mrt1_1(56) As Integer
    Dim ch_Teki1_1_Mr1_1(56) As Integer
    Dim ch_Teki1_1_Drt1_1(56) As Integer
    Dim ch_Teki1_1_Dr1_1(56) As Integer

    ''' <summary>
    ''' Several declarations share each line, joined by colons, but each is a separate 57-entry
    ''' Integer array. Rt1_1 to Rt1_4 each have a Rot partner; Rt1_5 to Rt1_18, fourteen arrays,
    ''' have none.
    ''' </summary>
    Dim ch_Teki1_1_Rt1_1(56) As Integer : Dim ch_Teki1_1_Rot1_1(56) As Integer : Dim ch_Teki1_1_Rt1_2(56) As Integer : Dim ch_Teki1_1_Rot1_2(56) As Integer
    Dim ch_Teki1_1_Rt1_3(56) As Integer : Dim ch_Teki1_1_Rot1_3(56) As Integer : Dim ch_Teki1_1_Rt1_4(56) As Integer : Dim ch_Teki1_1_Rot1_4(56) As Integer
    Dim ch_Teki1_1_Rt1_5(56) As Integer : Dim ch_Teki1_1_Rt1_6(56) As Integer : Dim ch_Teki1_1_Rt1_7(56) As Integer : Dim ch_Teki1_1_Rt1_8(56) As Integer
    Dim ch_Teki1_1_Rt1_9(56) As Integer : Dim ch_Teki1_1_Rt1_10(56) As Integer : Dim ch_Teki1_1_Rt1_11(56) As Integer : Dim ch_Teki1_1_Rt1_12(56) As Integer
    Dim ch_Teki1_1_Rt1_13(56) As Integer : Dim ch_Teki1_1_Rt1_14(56) As Integer : Dim ch_Teki1_1_Rt1_15(56) As Integer : Dim ch_Teki1_1_Rt1_16(56) As Integer
    Dim ch_Teki1_1_Rt1_17(56) As Integer : Dim ch_Teki1_1_Rt1_18(56) As Integer
    ''' <summary>
    ''' Rtk1_1 through Rtk1_8 are eight more arrays of the same 57-entry shape, one value per
    ''' ch_Teki1_1 index.
    ''' </summary>
    Dim ch_Teki1_1_Rtk1_1(56) As Integer
    Dim ch_Teki1_1_Rtk1_2(56) As Integer
    Dim ch_Teki1_1_Rtk1_3(56) As Integer
    Dim ch_Teki1_1_Rtk1_4(56) As Integer
    Dim ch_Teki1_1_Rtk1_5(56) As Integer
    Dim ch_Teki1_1_Rtk1_6(56) As Integer
    Dim ch_Teki1_1_Rtk1_7(56) As Integer
    Dim ch_Teki1_1_Rtk1_8(56) As Integer
    '--
    Dim ch_Teki1_1_Sxyt1_1(56) As Integer '★スタート時間.
    ''' <summary>
    ''' Sx1_1, Sx1_2, Sy1_1 and Sy1_2 reuse the names of the Op1_1 arrays, but these hold 57
    ''' entries, one per ch_Teki1_1 index, where the Op1_1 ones hold 4.
    ''' </summary>
    Dim ch_Teki1_1_Sx1_1(56) As Integer '★スタート位置X.
    Dim ch_Teki1_1_Sx1_2(56) As Integer '★スタート位置X.
    Dim ch_Teki1_1_Sy1_1(56) As Integer '★スタート位置Y.
    Dim ch_Teki1_1_Sy1_2(56) As Integer '★スタート位置Y.
    '--
    Dim ch_Teki1_1_BkfCt1_1(56) As Integer : Dim ch_Teki1_1_BkfCnt1_1(56) As Integer
    ''' <summary>
    ''' Acnt1_1 and Acn1_1 pair the same way as the Op1_1 Acnt and Acn. The colon only puts both
    ''' declarations on one line.
    ''' </summary>
    Dim ch_Teki1_1_Acnt1_1(56) As Integer : Dim ch_Teki1_1_Acn1_1(56) As Integer
    ''' <summary>
    ''' Each ch_Teki1_1 index gets 24 slots (0 to 23), and all seven arrays on this line share that
    ''' shape.
    ''' </summary>
    Dim ch_Teki1_1_Bkf1_1_Hn1_1_Px(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Py(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Dx(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Dy(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Mr1_1(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Active(56, 23) As Integer : Dim ch_Teki1_1_Bkf1_1_Hn1_1_Sxyct(56, 23) As Integer
    '  爆発エフェクト
    Dim ch_Teki1_1_Bakuhatuen1_1_0_x(56, 64) As Integer
    ''' <summary>
    ''' These arrays are (0 to 56, 0 to 64): 57 × 65 = 3,705 entries each. Each ch_Teki1_1 index
    ''' owns 65 entries, addressed as (ch_Teki1_1 index, entry). Unlike the later groups, x and y
    ''' here are Integer.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_y(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dx(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dy(56, 64) As Integer
    '------
    Dim ch_Teki1_1_Bakuhatuen1_1_0_dr(56, 64) As Double
    '-------
    Dim ch_Teki1_1_Bakuhatuen1_1_0_drt(56, 64) As Integer
    Dim ch_Teki1_1_Bakuhatuen1_1_0_acnt(56, 64) As Integer '★★★.
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon(56, 64) As Integer '★★★.
    Dim ch_Teki1_1_Bakuhatuen1_1_0_bonbon_cnt(56, 64) As Integer '★★★.
    ''' <summary>
    ''' active covers all 3,705 entries and starts at 0 in each. The cnt array below has one entry
    ''' per ch_Teki1_1 index instead.
    ''' </summary>
    Dim ch_Teki1_1_Bakuhatuen1_1_0_active(56, 64) As Integer

    ' ----- 制御
    Dim ch_Teki1_1_Bakuhatuen1_1_0_cnt(56) As Integer '★★★.
    '-----------------
    Dim ch_Teki1_1_C_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' x and y are Double, but dx and dy are Integer, so a Double assigned to dx or dy loses its
    ''' fraction. Visual Basic rounds half to even here, so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_C_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val0_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_C_V1_Val0_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_C_V1_Val0_0_0_drt(56, 19) As Integer
    ''' <summary>
    ''' stf appears in the C_V1 group and those after it. The Bakuhatuen arrays above have no stf
    ''' but otherwise use the same member names.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val0_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    ''' <summary>
    ''' From here on, each group keeps eleven arrays of one shape: x, y, dx, dy, dr, drt, acnt, stf,
    ''' bonbon, bonbon_cnt and active. A cnt array adds one entry per ch_Teki1_1 index. Resizing one
    ''' member means giving the others the same second bound.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val0_0_0_active(56, 19) As Integer
    '-----------------------
    Dim ch_Teki1_1_C_V1_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_C_V1_Val1_0_0_x(56, 19) As Double
    ''' <summary>
    ''' C_V1_Val1 repeats C_V1_Val0 with its own storage and the same (0 to 56, 0 to 19) shape: 20
    ''' entries per index and 1,140 per array.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_C_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val1_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_C_V1_Val1_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_C_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_C_V1_Val1_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val1_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val1_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_C_V1_Val1_0_0_active(56, 19) As Integer
    ''' <summary>
    ''' cnt is one-dimensional with 57 entries. Unlike the rest of its group, it has no second
    ''' index.
    ''' </summary>
    Dim ch_Teki1_1_C_V1_Val1_0_0_cnt(56) As Integer '★★★.
    '--
    '-----------------------------------------------
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_x(56, 39) As Double
    ''' <summary>
    ''' The V2 groups use second bound 39: 40 entries per index, 2,280 per array, twice the 20 of
    ''' the V1 groups. Among the V2 groups, the MJ set has Val1 only, while the non-MJ sets are Val0
    ''' and Val1.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_dy(56, 39) As Integer
    '------
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_dr(56, 39) As Double
    '-------
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_acnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_stf(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_bonbon(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_bonbon_cnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_active(56, 39) As Integer
    Dim ch_Teki1_1_MJ_V2_Val1_0_0_cnt(56) As Integer '★★★.

    ''' <summary>
    ''' The MJ_ group above has the same 57 × 40 shape, but the two sets of arrays share no storage.
    ''' </summary>
    Dim ch_Teki1_1_V2_Val0_0_0_x(56, 39) As Double
    Dim ch_Teki1_1_V2_Val0_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_V2_Val0_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val0_0_0_dy(56, 39) As Integer
    '------
    Dim ch_Teki1_1_V2_Val0_0_0_dr(56, 39) As Double
    '-------
    Dim ch_Teki1_1_V2_Val0_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val0_0_0_acnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val0_0_0_stf(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val0_0_0_bonbon(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val0_0_0_bonbon_cnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val0_0_0_active(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V2_Val1_0_0_x(56, 39) As Double
    ''' <summary>
    ''' V2_Val1 is a third 57 × 40 group with storage of its own. Its name matches the MJ_V2_Val1
    ''' group above apart from the MJ_ part.
    ''' </summary>
    Dim ch_Teki1_1_V2_Val1_0_0_y(56, 39) As Double
    Dim ch_Teki1_1_V2_Val1_0_0_dx(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val1_0_0_dy(56, 39) As Integer
    '------
    Dim ch_Teki1_1_V2_Val1_0_0_dr(56, 39) As Double
    '-------
    Dim ch_Teki1_1_V2_Val1_0_0_drt(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val1_0_0_acnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val1_0_0_stf(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val1_0_0_bonbon(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val1_0_0_bonbon_cnt(56, 39) As Integer '★★★.
    Dim ch_Teki1_1_V2_Val1_0_0_active(56, 39) As Integer
    Dim ch_Teki1_1_V2_Val1_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' The V3 groups use second bound 59: 60 entries per index and 3,420 per array. The MJ_V3 set
    ''' has one group, Val0, while the non-MJ V3 set has four, Val0 to Val3.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_MJ_V3_Val0_0_0_cnt(56) As Integer '★★★.

    ''' <summary>
    ''' Non-MJ V3_Val0 matches MJ_V3_Val0 in shape but not in storage, so the same (i, j) pair
    ''' addresses two different values.
    ''' </summary>
    Dim ch_Teki1_1_V3_Val0_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V3_Val1_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_V3_Val1_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_V3_Val1_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val1_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_V3_Val1_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_V3_Val1_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val1_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val1_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val1_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val1_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val1_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val1_0_0_cnt(56) As Integer '★★★.
    '---
    '-----------------------------------------------
    Dim ch_Teki1_1_V3_Val2_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_V3_Val2_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_V3_Val2_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val2_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_V3_Val2_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_V3_Val2_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val2_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val2_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val2_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val2_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val2_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val2_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V3_Val3_0_0_x(56, 59) As Double
    ''' <summary>
    ''' V3_Val3 is the last of the four non-MJ V3 groups. Its cnt, like the others, is indexed only
    ''' by the ch_Teki1_1 index.
    ''' </summary>
    Dim ch_Teki1_1_V3_Val3_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_V3_Val3_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val3_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_V3_Val3_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_V3_Val3_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val3_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val3_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val3_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val3_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_V3_Val3_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_V3_Val3_0_0_cnt(56) As Integer '★★★.
    '--
    '-----------------------------------------------
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_x(56, 99) As Double
    ''' <summary>
    ''' The V5 groups use second bound 99: 100 entries per index and 5,700 per array. Each Double x
    ''' or y array here takes 5,700 × 8 = 45,600 bytes.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_dy(56, 99) As Integer
    '------
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_dr(56, 99) As Double
    '-------
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_acnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_stf(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_bonbon(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_active(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_x(56, 99) As Double
    ''' <summary>
    ''' MJ_V5 has Val0 and Val1, and the non-MJ V5 groups that follow also have Val0 and Val1, so
    ''' there are four V5 groups of this shape in all.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_dy(56, 99) As Integer
    '------
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_dr(56, 99) As Double
    '-------
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_acnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_stf(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_bonbon(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_bonbon_cnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_active(56, 99) As Integer
    Dim ch_Teki1_1_MJ_V5_Val1_0_0_cnt(56) As Integer '★★★.

    Dim ch_Teki1_1_V5_Val0_0_0_x(56, 99) As Double
    Dim ch_Teki1_1_V5_Val0_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_V5_Val0_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_dy(56, 99) As Integer
    '------
    Dim ch_Teki1_1_V5_Val0_0_0_dr(56, 99) As Double
    '-------
    Dim ch_Teki1_1_V5_Val0_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_acnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val0_0_0_stf(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val0_0_0_bonbon(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val0_0_0_bonbon_cnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val0_0_0_active(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V5_Val1_0_0_x(56, 99) As Double
    Dim ch_Teki1_1_V5_Val1_0_0_y(56, 99) As Double
    Dim ch_Teki1_1_V5_Val1_0_0_dx(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val1_0_0_dy(56, 99) As Integer
    '------
    Dim ch_Teki1_1_V5_Val1_0_0_dr(56, 99) As Double
    '-------
    Dim ch_Teki1_1_V5_Val1_0_0_drt(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val1_0_0_acnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val1_0_0_stf(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val1_0_0_bonbon(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val1_0_0_bonbon_cnt(56, 99) As Integer '★★★.
    Dim ch_Teki1_1_V5_Val1_0_0_active(56, 99) As Integer
    Dim ch_Teki1_1_V5_Val1_0_0_cnt(56) As Integer '★★★.
    '--
    '-----------------------------------------------
    '-----------------------------------------------
    '-----------------------------------------------
    '-----------------------------------------------
    '--
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_x(56, 139) As Double
    ''' <summary>
    ''' The V7 groups use second bound 139: 140 entries per index and 7,980 per array. The MJ set
    ''' has Val0, and the non-MJ set has Val0 and Val1.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_dy(56, 139) As Integer
    '------
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_dr(56, 139) As Double
    '-------
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_acnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_stf(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_bonbon(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_active(56, 139) As Integer
    Dim ch_Teki1_1_MJ_V7_Val0_0_0_cnt(56) As Integer '★★★.

    Dim ch_Teki1_1_V7_Val0_0_0_x(56, 139) As Double
    Dim ch_Teki1_1_V7_Val0_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_V7_Val0_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val0_0_0_dy(56, 139) As Integer
    '------
    Dim ch_Teki1_1_V7_Val0_0_0_dr(56, 139) As Double
    '-------
    Dim ch_Teki1_1_V7_Val0_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val0_0_0_acnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val0_0_0_stf(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val0_0_0_bonbon(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val0_0_0_bonbon_cnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val0_0_0_active(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V7_Val1_0_0_x(56, 139) As Double
    Dim ch_Teki1_1_V7_Val1_0_0_y(56, 139) As Double
    Dim ch_Teki1_1_V7_Val1_0_0_dx(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val1_0_0_dy(56, 139) As Integer
    '------
    Dim ch_Teki1_1_V7_Val1_0_0_dr(56, 139) As Double
    '-------
    Dim ch_Teki1_1_V7_Val1_0_0_drt(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val1_0_0_acnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val1_0_0_stf(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val1_0_0_bonbon(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val1_0_0_bonbon_cnt(56, 139) As Integer '★★★.
    Dim ch_Teki1_1_V7_Val1_0_0_active(56, 139) As Integer
    Dim ch_Teki1_1_V7_Val1_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_x(56, 179) As Double
    ''' <summary>
    ''' The V9 groups use second bound 179: 180 entries per index and 10,260 per array. Each Double
    ''' x or y array takes 82,080 bytes, and each Integer array 41,040.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_y(56, 179) As Double
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_dx(56, 179) As Integer
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_dy(56, 179) As Integer
    '------
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_dr(56, 179) As Double
    '-------
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_drt(56, 179) As Integer
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_acnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_stf(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_bonbon(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_bonbon_cnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_active(56, 179) As Integer
    Dim ch_Teki1_1_MJ_V9_Val0_0_0_cnt(56) As Integer '★★★.

    Dim ch_Teki1_1_V9_Val0_0_0_x(56, 179) As Double
    Dim ch_Teki1_1_V9_Val0_0_0_y(56, 179) As Double
    Dim ch_Teki1_1_V9_Val0_0_0_dx(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val0_0_0_dy(56, 179) As Integer
    '------
    Dim ch_Teki1_1_V9_Val0_0_0_dr(56, 179) As Double
    '-------
    Dim ch_Teki1_1_V9_Val0_0_0_drt(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val0_0_0_acnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val0_0_0_stf(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val0_0_0_bonbon(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val0_0_0_active(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V9_Val1_0_0_x(56, 179) As Double
    ''' <summary>
    ''' V9_Val1 closes the V9 sets: one MJ group, Val0, and two non-MJ groups, Val0 and Val1, all 57
    ''' × 180.
    ''' </summary>
    Dim ch_Teki1_1_V9_Val1_0_0_y(56, 179) As Double
    Dim ch_Teki1_1_V9_Val1_0_0_dx(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val1_0_0_dy(56, 179) As Integer
    '------
    Dim ch_Teki1_1_V9_Val1_0_0_dr(56, 179) As Double
    '-------
    Dim ch_Teki1_1_V9_Val1_0_0_drt(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val1_0_0_acnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val1_0_0_stf(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val1_0_0_bonbon(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(56, 179) As Integer '★★★.
    Dim ch_Teki1_1_V9_Val1_0_0_active(56, 179) As Integer
    Dim ch_Teki1_1_V9_Val1_0_0_cnt(56) As Integer '★★★.
    '--
    '-----------------------------------------------
    Dim ch_Teki1_1_D_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' D_V1 and the U_V1 group below each use the V1 shape, 20 entries per ch_Teki1_1 index and
    ''' 1,140 per array.
    ''' </summary>
    Dim ch_Teki1_1_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_D_V1_Val0_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_D_V1_Val0_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_D_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_D_V1_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_U_V1_Val0_0_0_x(56, 19) As Double
    Dim ch_Teki1_1_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_U_V1_Val0_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_U_V1_Val0_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_U_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_U_V1_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_x(56, 107) As Double
    ''' <summary>
    ''' The V18_108_En groups use second bound 107: 108 entries per index, 6,156 per array, and
    ''' 49,248 bytes for each Double array.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_x(56, 107) As Double
    ''' <summary>
    ''' Non-MJ V18_108_En runs from Val0 to Val4, five groups. The MJ version has Val2, Val3 and
    ''' Val4, each declared right after the non-MJ group with the same Val number.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val1_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val2_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_x(56, 107) As Double
    ''' <summary>
    ''' MJ_V18_108_En_Val2 shares the 57 × 108 shape of V18_108_En_Val2 above but holds separate
    ''' values, so writing one does not update the other.
    ''' </summary>
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val2_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val3_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_x(56, 107) As Double
    ''' <summary>
    ''' V18_108_En_Val4 and the MJ group after it are the last pair in the V18_108_En series. Both
    ''' have the same eleven-array layout plus cnt.
    ''' </summary>
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_V18_108_En_Val4_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(56, 107) As Double
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dx(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dy(56, 107) As Integer
    '------
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(56, 107) As Double
    '-------
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_drt(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_acnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_stf(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon_cnt(56, 107) As Integer '★★★.
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(56, 107) As Integer
    Dim ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(56) As Integer '★★★.

    '-----------------------------------------------
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Visual Basic names are not case-sensitive, so the Bw prefix here and the BW prefix of the
    ''' groups below count as the same spelling. These groups stay distinct only through the rest of
    ''' their names, such as V1 against V3.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_x(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val1_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_x(56, 19) As Double
    ''' <summary>
    ''' Bw_U_V1 has three groups, Val0 to Val2, and Bw_D_V1 below has one, Val0. All of them use the
    ''' 20-per-index V1 shape.
    ''' </summary>
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_U_V1_Val2_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_x(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_y(56, 19) As Double
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dx(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dy(56, 19) As Integer
    '------
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_dr(56, 19) As Double
    '-------
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_drt(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_acnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_stf(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_bonbon_cnt(56, 19) As Integer '★★★.
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_active(56, 19) As Integer
    Dim ch_Teki1_1_Bw_D_V1_Val0_0_0_cnt(56) As Integer '★★★.
    '-----------------------------------------------
    '-----------------------------------------------
    '-----------------------------------------------
    '-----------------------------------------------
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_x(56, 59) As Double
    ''' <summary>
    ''' The BW V3 groups use the 60-per-index V3 shape. MJ_BW_U_V3 and BW_U_V3 each have Val0 only.
    ''' </summary>
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_cnt(56) As Integer '★★★.


    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_BW_U_V3_Val0_0_0_cnt(56) As Integer '★★★.
    '----------------
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_cnt(56) As Integer '★★★.


    ''' <summary>
    ''' Non-MJ BW_D_V3 has three groups, Val0 to Val2, while MJ_BW_D_V3 has one, Val0. Each array
    ''' has 3,420 entries.
    ''' </summary>
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val0_0_0_cnt(56) As Integer '★★★.
    '------
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_x(56, 59) As Double
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val1_0_0_cnt(56) As Integer '★★★.
    '---
    '------
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_x(56, 59) As Double
    ''' <summary>
    ''' BW_D_V3_Val2 is the last effect-style group. Its cnt array, like every cnt here, holds one
    ''' entry per ch_Teki1_1 index from 0 to 56.
    ''' </summary>
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_y(56, 59) As Double
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_dx(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_dy(56, 59) As Integer
    '------
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_dr(56, 59) As Double
    '-------
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_drt(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_acnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_stf(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_bonbon_cnt(56, 59) As Integer '★★★.
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_active(56, 59) As Integer
    Dim ch_Teki1_1_BW_D_V3_Val2_0_0_cnt(56) As Integer '★★★.
    '--
    Dim ch_Item1_1_Jiki1_1_Speed As Integer = 0
    ''' <summary>
    ''' Item slots are indexed (ch_Teki1_1 index, 0 to 8), nine per index, for 57 × 9 = 513 in all.
    ''' Every ch_Item1_1 array down to Active2 uses the same shape, and all six arrays declared on
    ''' this line must stay in step.
    ''' </summary>
    Dim ch_Item1_1_x(56, 8) As Integer : Dim ch_Item1_1_y(56, 8) As Integer : Dim ch_Item1_1_dx(56, 8) As Integer : Dim ch_Item1_1_dy(56, 8) As Integer : Dim ch_Item1_1_cnt1_1(56, 8) As Integer : Dim ch_Item1_1_cn1_1(56, 8) As Integer
    ''' <summary>
    ''' drt1_1 is Integer and dr1_1 is Double, the same Integer and Double split that the shot and
    ''' effect arrays use for drt and dr.
    ''' </summary>
    Dim ch_Item1_1_drt1_1(56, 8) As Integer
    Dim ch_Item1_1_dr1_1(56, 8) As Double
    ''' <summary>
    ''' acnt and acn share the item shape. An index past 8 in the second position throws, even when
    ''' the first index is valid.
    ''' </summary>
    Dim ch_Item1_1_acnt(56, 8) As Integer
    Dim ch_Item1_1_acn(56, 8) As Integer

    ''' <summary>
    ''' Active and Active2 are two separate flags per item slot. Both start at 0 in all 513 slots,
    ''' and setting one leaves the other unchanged.
    ''' </summary>
    Dim ch_Item1_1_Active(56, 8) As Integer
    Dim ch_Item1_1_Active2(56, 8) As Integer
    ''' <summary>
    ''' ch_GameOver_Scnt and ch_GameOver_Scn are single Integers starting at 0, not arrays, so they
    ''' hold one value for the whole form rather than one per index.
    ''' </summary>
    Dim ch_GameOver_Scnt As Integer = 0
    Dim ch_GameOver_Scn As Integer = 0
    ''' <summary>
    ''' Because this field is named Rnd, it hides the Visual Basic Rnd function everywhere inside
    ''' this class. One Random lives for the whole life of the form. Creating new Random instances
    ''' in quick succession on .NET Framework can reuse the same time-based seed and repeat a
    ''' sequence, which sharing this one instance avoids.
    ''' </summary>
    Dim Rnd As System.Random = New Random()
End Class
