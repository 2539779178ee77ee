' Holds shared game state for Form1 as public members: a 1280x720 reference display size, Integer
' fields for several background layers, the player ship, an auto-play routine and a staff roll,
' and constant upper bounds for shot, option, explosion, enemy and item counts. Because every
' field is a Public instance member of a Partial class, all code in Form1, or holding a reference
' to a Form1, reads and writes the same values on that one form object. Each Integer field starts
' at 0 and the single Double field at 0.0 until something assigns it. The DesignerGenerated
' attribute marks the class as Windows Forms designer code, and the designer uses the components
' container and the menu item fields declared at the end.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Form1




    '**************************
    'ディスプレイサイズ
    '**************************
    '768x480  1280x720  1366x768 (1.366)

    Public Const B1280 As Integer = 1280   '1280x720 基準サイズ
    ''' <summary>
    ''' With 1280 this fixes a 16:9 base, and a target size divided by it gives per-axis factors:
    ''' 1366x768 gives 1366/1280 ≈ 1.067 and 768/720 ≈ 1.067, nearly even, while 768x480 gives 0.6
    ''' and about 0.667, so that size does not scale both axes equally.
    ''' </summary>
    Public Const B720 As Integer = 720     '1280x720 基準サイズ

    'ユニバーサル数

    'イメージグレード

    '|=============================================================
    '|Tenmetu=1のとき、iwfs1_1の値が1,2を繰り返す（ひかり現象）。|
    '|=============================================================
    'イメージウェイト

    'インターバル

    'クリック時のマシン0＝None　1,2,3＝ch_None1,ch_Jiki1_1_Shot1_1 ch_Jiki1_2_Shot1_1 ch_Jiki1_3_Shot1_1

    'ゲージ有Onなし

    '描画ブレンディング有Onなし 多分イメージサイズが128x90限定　今んとこ　今は透明Off
    'フィルター有Onなし 　　　　　　今は透明On

    'アイテム有無
    'アイテムLvl
    '=============================================================
    'MousePlay_On変数=0(true) or 1(Click)=00000000 00000000 00000000 00000000
    '=============================================================

    '--------------------------------------------------------------
    '　グローバル描画座標変数ここまで
    '--------------------------------------------------------------

    '------------------------------------------------------------
    'キャラクター変数ここから
    '------------------------------------------------------------
    '------------------------------------------------------------
    'キャラクター変数の番号の付け方は[ch_キャラクターNo_階層No_有効No_]にする
    '[キャラクターの種類]
    '[キャラクター数]
    '[なにかをすることによって他のキャラクターを出現させることがあるのでその階層]
    '[0 or 1=有効orなし]　[]なので０かもしれないbool型のつもりのint型
    '例:ch_Back1_0_0_,ch_Back2_6_0_Bou00_,ch_Jiki1_0_0_Active
    '------------------------------------------------------------

    'No_階層No_有効No_[Back]変数
    'Back0_0_0_Px
    '------------------------------------------------------------
    'グローバル
    Public ch_Back0_0_0_Px As Integer               'ch_Back0_0_0_
    ''' <summary>
    ''' This and the other four-field groups below are separate Integer fields, not an array. Each
    ''' background layer therefore keeps its own values, and each starts at zero.
    ''' </summary>
    Public ch_Back0_0_0_Py As Integer
    Public ch_Back0_0_0_Dx As Integer
    Public ch_Back0_0_0_Dy As Integer
    '------------------------------------------------------------
    'スクロールオブジェクト
    Public ch_Back2_0_0_Bou00_Px As Integer
    ''' <summary>
    ''' These hold whole numbers only. Where implicit conversion is allowed, a Double assigned to
    ''' one is rounded by Visual Basic's Integer conversion, which rounds halves to even, so 2.5
    ''' becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Public ch_Back2_0_0_Bou00_Py As Integer
    Public ch_Back2_0_0_Bou00_Dx As Integer
    Public ch_Back2_0_0_Bou00_Dy As Integer
    '------------------------------------------------------------
    'ステーション
    Public ch_Back3_0_0_Wdu00_Px As Integer
    ''' <summary>
    ''' This layer uses the Wdu00 suffix where the neighbouring layers use Bou00. The names stand as
    ''' written, so search for the exact spelling when tracing uses.
    ''' </summary>
    Public ch_Back3_0_0_Wdu00_Py As Integer
    Public ch_Back3_0_0_Wdu00_Dx As Integer
    Public ch_Back3_0_0_Wdu00_Dy As Integer
    '------------------------------------------------------------
    'ムーンフォートレス
    Public ch_Back4_0_0_Bou00_Px As Integer
    ''' <summary>
    ''' A separate group from the Bou00 fields of the other layers, so changing these leaves the
    ''' scroll object and stage layers untouched.
    ''' </summary>
    Public ch_Back4_0_0_Bou00_Py As Integer
    Public ch_Back4_0_0_Bou00_Dx As Integer
    Public ch_Back4_0_0_Bou00_Dy As Integer
    '------------------------------------------------------------
    'ステージ
    '------------------------------------------------------------
    'ステージ１
    Public ch_Back6_0_0_Bou00_Px As Integer
    Public ch_Back6_0_0_Bou00_Py As Integer
    Public ch_Back6_0_0_Bou00_Dx As Integer
    Public ch_Back6_0_0_Bou00_Dy As Integer
    ''' <summary>
    ''' Only the stage-1 layer carries this extra Mct/Mc pair. The same pattern of a name ending in
    ''' t beside one without it recurs in Cmt/Cm, Drt1/Dr1 and Acnt/Acn below.
    ''' </summary>
    Public ch_Back6_0_0_Bou00_Mct As Integer
    Public ch_Back6_0_0_Bou00_Mc As Integer
    '------------------------------------------------------------
    'ステージクリア背景用
    Public ch_Back7_0_0_Bou00_Px As Integer
    ''' <summary>
    ''' Kept apart from the stage-1 fields, so both layers can hold their values at the same time.
    ''' </summary>
    Public ch_Back7_0_0_Bou00_Py As Integer
    Public ch_Back7_0_0_Bou00_Dx As Integer
    Public ch_Back7_0_0_Bou00_Dy As Integer
    '------------------------------------------------------------
    'No_階層No_有効No_[AutoPlayJiki]変数
    'AutoPlay_Jiki1_1_
    '------------------------------------------------------------
    '自機1_1 AutoPlay_Jiki1_1_
    Public AutoPlay_Jiki1_1_Cmt As Integer                    'ch_AutoPlay_Jiki1_1_Cmt
    ''' <summary>
    ''' Cmt and Cm are a pair of Integers that both start at 0.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Cm As Integer
    Public AutoPlay_Jiki1_1_Drt1 As Integer
    ''' <summary>
    ''' Dr1 and Dr2 are Double while their Drt1 and Drt2 partners are Integer. Only these two can
    ''' hold fractional values, and any arithmetic that mixes them with Integer fields is widened to
    ''' Double.
    ''' </summary>
    Public AutoPlay_Jiki1_1_Dr1 As Double
    Public AutoPlay_Jiki1_1_Drt2 As Integer
    Public AutoPlay_Jiki1_1_Dr2 As Double
    'No_階層No_有効No_[ch_Jiki]変数
    'ch_Jiki1_1_Px
    '------------------------------------------------------------

    '自機1_1 
    Public ch_Jiki1_1_Px As Integer                         'ch_Jiki1_1_Px 
    Public ch_Jiki1_1_Py As Integer                         'ch_Jiki1_1_Py 
    Public ch_Jiki1_1_Dx As Integer                         'ch_Jiki1_1_Dx 
    Public ch_Jiki1_1_Dy As Integer                         'ch_Jiki1_1_Dy 
    ''' <summary>
    ''' Sx, Sy and the Bkf counters each come in _1 and _2 variants held as separate fields, so code
    ''' for the second variant must name the _2 fields explicitly rather than index into an array.
    ''' </summary>
    Public ch_Jiki1_1_Sx1_1 As Integer                      'ch_Jiki1_1_Sx1_1 
    Public ch_Jiki1_1_Sx1_2 As Integer                      'ch_Jiki1_1_Sx1_2 
    Public ch_Jiki1_1_Sy1_1 As Integer                      'ch_Jiki1_1_Sy1_1 
    Public ch_Jiki1_1_Sy1_2 As Integer                      'ch_Jiki1_1_Sy1_2 
    ''' <summary>
    ''' Each Bkf variant has two counters, BkfCt and BkfCnt. Both are plain Integers with no bound
    ''' of their own.
    ''' </summary>
    Public ch_Jiki1_1_BkfCt1_1 As Integer                   'ch_Jiki1_1_BkfCt1_1 
    Public ch_Jiki1_1_BkfCnt1_1 As Integer                  'ch_Jiki1_1_BkfCnt1_1 
    Public ch_Jiki1_1_BkfCt1_2 As Integer                   'ch_Jiki1_1_BkfCt1_2 
    Public ch_Jiki1_1_BkfCnt1_2 As Integer                  'ch_Jiki1_1_BkfCnt1_2 

    ''' <summary>
    ''' BonBon and BonBon2 each have their own _Cnt companion, so the two keep independent counts
    ''' starting from zero.
    ''' </summary>
    Public ch_Jiki1_1_BonBon As Integer
    Public ch_Jiki1_1_BonBon_Cnt As Integer
    Public ch_Jiki1_1_BonBon2 As Integer
    Public ch_Jiki1_1_BonBon2_Cnt As Integer


    ''' <summary>
    ''' Acnt/Acn and Bmnt/Bmn follow the same paired naming as the auto-play fields above.
    ''' </summary>
    Public ch_Jiki1_1_Acnt As Integer                       'ch_Jiki1_1_Acnt 
    Public ch_Jiki1_1_Acn As Integer                        'ch_Jiki1_1_Acn 
    Public ch_Jiki1_1_Bmnt As Integer                       'ch_Jiki1_1_Bmnt 
    Public ch_Jiki1_1_Bmn As Integer                        'ch_Jiki1_1_Bmn 
    ''' <summary>
    ''' Per the header note this is an Integer meant as a 0-or-1 flag. The type itself allows any
    ''' value, and zero is its starting state.
    ''' </summary>
    Public ch_Jiki1_1_Active As Integer                     'ch_Jiki1_1_Active

    'No_階層No_有効No_[ch_Jiki_Shot]変数
    'ch_Jiki1_1_Shot1_1_Px
    '------------------------------------------------------------
    '自機1_1のショット
    Public ch_Jiki1_1_Shot1_1_Py_Ft As Integer              'ch_Jiki1_1_Shot1_1_Py_Ft
    ''' <summary>
    ''' Two separate Integers for the shot, distinguished only by the Ft and St suffixes.
    ''' </summary>
    Public ch_Jiki1_1_Shot1_1_Py_St As Integer              'ch_Jiki1_1_Shot1_1_Py_St
    ''' <summary>
    ''' Used as a Visual Basic array upper bound, 249 gives 250 elements, indexed 0 through 249,
    ''' because the bound is inclusive.
    ''' </summary>
    Public Const ch_Jiki1_1_Shot1_1_MAX As Integer = 249

    ''' <summary>
    ''' By the same inclusive-bound rule, 7 gives eight slots, 0 through 7. The option bound just
    ''' below, 3, gives four.
    ''' </summary>
    Public Const ch_Jiki1_1_Stb1_1_Shot1_1_MAX As Integer = 7
    '------------------------------------------------------------
    '[自機オプション]
    Public Const ch_Jiki1_1_Op1_1_MAX As Integer = 3

    'No_階層No_有効No_[ch_Jiki_Bakuhatuen]変数
    'ch_Jiki1_1_Bakuhatuen1_1_0_x
    Public Const ch_Jiki1_1_Bakuhatuen1_1_0_MAX As Integer = 128
    ''' <summary>
    ''' This counter sits beside a bound of 128, which gives 129 slots, 0 through 128, as an upper
    ''' bound. As a plain Integer the counter is not held to that range by its type.
    ''' </summary>
    Public ch_Jiki1_1_Bakuhatuen1_1_0_cnt As Integer
    'No_階層No_有効No_[ch_Teki]変数
    '------------------------------------------------------------
    '[敵]
    '------------------------------------------------------------
    'No_階層No_有効No_[ch_Teki]変数
    'ch_Teki1_1_Px
    '------------------------------------------------------------
    'No_階層No_有効No_[ch_Teki_Bkf]変数
    'ch_Teki1_1_Bkf1_1_Hn1_1_Px()
    '------------------------------------------------------------
    'No_階層No_有効No_[ch_Teki_Bakuhatuen]変数
    'ch_Teki1_1_Bakuhatuen1_1_0_x(,)
    '------------------------------------------------------------
    Public Const ch_Teki1_1_Bakuhatuen1_1_0_MAX As Integer = 64
    '内部MC変数
    'No_階層No_有効No_[ch_Teki_C_V1_Val0_0_0_]変数
    'Mc1_1_0_0_
    'ch_Teki1_1_C_V1_Val0_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_C_V1_Val0_0_0_MAX As Integer = 19


    '------------------------------------------------------------
    'No_階層No_有効No_[ch_Teki_C_V1_Val1_0_0_]変数
    'Mc1_1_1_0_
    'ch_Teki1_1_C_V1_Val1_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_C_V1_Val1_0_0_MAX As Integer = 19

    '------------------------------------------------------------
    'No_階層No_有効No_[ch_Teki_MJC_V2_Val1_0_0_]変数
    'MJc2_1_1_0_
    'ch_Teki1_1_MJ_V2_Val1_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_V2_Val1_0_0_MAX As Integer = 39


    'No_階層No_有効No_[ch_Teki_V2_Val0_0_0_]変数
    'Mc2_1_0_0_
    'ch_Teki1_1_Mc2_1_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V2_Val0_0_0_MAX As Integer = 39

    'No_階層No_有効No_[ch_Teki_V2_Val1_0_0_]変数
    'Mc2_1_1_0_
    'ch_Teki1_1_Mc2_1_1_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V2_Val1_0_0_MAX As Integer = 39
    'No_階層No_有効No_[ch_Teki1_1_MJ_V3_Val0_0_0]変数
    'MJc3_1_0_0_
    Public Const ch_Teki1_1_MJ_V3_Val0_0_0_MAX As Integer = 59

    'No_階層No_有効No_[ch_Teki_V3_Val0_0_0_]変数
    'Mc3_1_0_0_
    Public Const ch_Teki1_1_V3_Val0_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki_V3_Val1_0_0_]変数
    'Mc3_1_1_0_
    Public Const ch_Teki1_1_V3_Val1_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki_V3_Val2_0_0_]変数
    'Mc3_1_2_0_
    Public Const ch_Teki1_1_V3_Val2_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki_V3_Val3_0_0_]変数
    'Mc3_1_3_0_
    Public Const ch_Teki1_1_V3_Val3_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki_MJ_V5_Val0_0_0_]変数
    'MJc5_1_0_0_
    'ch_Teki1_1_MJ_V5_Val0_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_V5_Val0_0_0_MAX As Integer = 99
    'No_階層No_有効No_[ch_Teki_MJ_V5_Val1_0_0_]変数
    'MJc5_1_1_0_
    'ch_Teki1_1_MJ_V5_Val1_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_V5_Val1_0_0_MAX As Integer = 99
    'No_階層No_有効No_[ch_Teki_V5_Val0_0_0_]変数
    'Mc5_1_0_0_
    'ch_Teki1_1_Mc5_1_0_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V5_Val0_0_0_MAX As Integer = 99
    'No_階層No_有効No_[ch_Teki_V5_Val1_0_0_]変数
    'Mc5_1_1_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V5_Val1_0_0_MAX As Integer = 99

    'No_階層No_有効No_[ch_Teki_MJ_V7_Val0_0_0_]変数
    'MJc7_1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_V7_Val0_0_0_MAX As Integer = 139
    'No_階層No_有効No_[ch_Teki_V7_Val0_0_0_]変数
    'Mc7_1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V7_Val0_0_0_MAX As Integer = 139
    'No_階層No_有効No_[ch_Teki_V7_Val1_0_0_]変数
    'Mc7_1_1_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V7_Val1_0_0_MAX As Integer = 139
    'No_階層No_有効No_[ch_Teki_MJ_V9_Val0_0_0_]変数
    'MJc9_1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_V9_Val0_0_0_MAX As Integer = 179
    'No_階層No_有効No_[ch_Teki_V9_Val0_0_0_]変数
    'Mc9_1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V9_Val0_0_0_MAX As Integer = 179
    'No_階層No_有効No_[ch_Teki_V9_Val1_0_0_]変数
    'Mc9_1_1_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V9_Val1_0_0_MAX As Integer = 179
    '------------------------------------------------------------
    '自機のショット検出したらカウントアップするようにする
    'D
    'ch_Teki1_1_D_V1_Val0_0_0_x
    '自機のショット検出したらカウントアップするようにする
    '------------------------------------------------------------
    Public Const ch_Teki1_1_D_V1_Val0_0_0_MAX As Integer = 19

    ''' <summary>
    ''' The enemy bounds follow a pattern: V1 is 19, V2 39, V3 59, V5 99, V7 139 and V9 179. That is
    ''' 20 times the V number minus one, so V5 as an upper bound gives 100 slots. The V18_108 bounds
    ''' of 107 likewise give 108.
    ''' </summary>
    Public Const ch_Teki1_1_U_V1_Val0_0_0_MAX As Integer = 19
    'No_階層No_有効No_[ch_Teki_18_108_EV_Val0_0_0_]変数
    'EV_108_Mc1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V18_108_En_Val0_0_0_MAX As Integer = 107

    'No_階層No_有効No_[ch_Teki_18_108_EV_Val1_0_0_]変数
    'EV_108_Mc1_1_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V18_108_En_Val1_0_0_MAX As Integer = 107

    'No_階層No_有効No_[ch_Teki_18_108_EV_Val2_0_0_]変数
    'EV_108_Mc1_2_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V18_108_En_Val2_0_0_MAX As Integer = 107
    'No_階層No_有効No_[ch_Teki_MJ_V18_108_EV_Val2_0_0_]変数
    'MJ_EV_108_Mc1_2_0_
    Public Const ch_Teki1_1_MJ_V18_108_En_Val2_0_0_MAX As Integer = 107

    'No_階層No_有効No_[ch_Teki_18_108_EV_Val3_0_0_]変数
    'EV_108_Mc1_3_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V18_108_En_Val3_0_0_MAX As Integer = 107
    'No_階層No_有効No_[ch_Teki_MJ_V18_108_EV_Val3_0_0_]変数
    'MJ_EV_108_Mc1_3_0_
    Public Const ch_Teki1_1_MJ_V18_108_En_Val3_0_0_MAX As Integer = 107

    'No_階層No_有効No_[ch_Teki_18_108_EV_Val4_0_0_]変数
    'EV_108_Mc1_4_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_V18_108_En_Val4_0_0_MAX As Integer = 107
    'No_階層No_有効No_[ch_Teki_MJ_V18_108_EV_Val4_0_0_]変数
    'MJ_EV_108_Mc1_4_0_
    Public Const ch_Teki1_1_MJ_V18_108_En_Val4_0_0_MAX As Integer = 107
    'No_階層No_有効No_[ch_Teki_Btenka_V12_Val0_0_0_]変数
    'ch_Teki1_1_Bw_U_V1_Val0_0_0_x
    '------------------------------------------------------------

    Public Const ch_Teki1_1_Bw_U_V1_Val0_0_0_MAX As Integer = 19
    'No_階層No_有効No_[ch_Teki_Btenka_V13_Val1_0_0_]変数
    'ch_Teki1_1_Bwt_U_V1_Val1_1_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_Bw_U_V1_Val1_0_0_MAX As Integer = 19
    'No_階層No_有効No_[ch_Teki_Btenka_V13_Val2_0_0_]変数
    'ch_Teki1_1_Bwt_U_V1_Val2_1_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_Bw_U_V1_Val2_0_0_MAX As Integer = 19
    'No_階層No_有効No_[ch_Teki_Btenka_V13_Val0_0_0_]変数
    'ch_Teki1_1_Bwt_D_V1_Val0_1_0_x
    '------------------------------------------------------------
    Public Const ch_Teki1_1_Bw_D_V1_Val0_0_0_MAX As Integer = 19
    'No_階層No_有効No_[ch_Teki1_1_MJ_Bw_U_V3_Val0_0_0]変数
    'MJ_Bw_U_V3_Mc3_0_0_0_
    Public Const ch_Teki1_1_MJ_BW_U_V3_Val0_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki1_1_BW_U_V3_Val0_0_0]変数
    'BW_U_V3_Mc3_0_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_BW_U_V3_Val0_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki1_1_MJ_Bw_D_V3_Val0_0_0]変数
    'MJ_Bw_D_V3_Mc3_0_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_MJ_BW_D_V3_Val0_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki1_1_BW_D_V3_Val0_0_0]変数
    'BW_D_V3_Mc3_0_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_BW_D_V3_Val0_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki1_1_BW_D_V3_Val1_0_0]変数
    'BW_D_V3_Mc3_1_0_0_
    '------------------------------------------------------------
    Public Const ch_Teki1_1_BW_D_V3_Val1_0_0_MAX As Integer = 59
    'No_階層No_有効No_[ch_Teki1_1_BW_D_V3_Val2_0_0]変数
    'BW_D_V3_Mc3_2_0_0_
    Public Const ch_Teki1_1_BW_D_V3_Val2_0_0_MAX As Integer = 59

    'No_階層No_有効No_[ch_Item1_1_Jiki1_1_]変数
    'Isb_Item_Itm1_1_0_Jiki1_1_Px
    ''' <summary>
    ''' As an upper bound, 8 gives nine item slots, 0 through 8, in whichever dimension uses it.
    ''' </summary>
    Public Const ch_Item1_1_MAX As Integer = 8

    '------------------------------------------------------------
    'キャラクター変数の番号の付け方は例:ch_Back1_0_0_,ch_Back2_6_0_Bou00_,ch_Jiki1_0_0_Active
    '[キャラクターの種類]
    '[キャラクター数]
    '[なにかをすることによって他のキャラクターを出現させることがあるのでその階層]
    '[0 or 1=有効orなし]　[]なので０かもしれないbool型のつもりのint型
    '------------------------------------------------------------
    'キャラクター変数ここまで
    '------------------------------------------------------------


    '--------------------------
    'グローバル変数
    '--------------------------
    Public ch_StaffRoll1_1_Px As Integer 'グローバル
    ''' <summary>
    ''' The staff roll keeps its own four Integers, independent of the background layers, so it can
    ''' hold its own values.
    ''' </summary>
    Public ch_StaffRoll1_1_Py As Integer 'グローバル
    Public ch_StaffRoll1_1_Dx As Integer 'グローバル
    Public ch_StaffRoll1_1_Dy As Integer 'グローバル

    '--------------------------
    'ランダムバルブ常設変数
    '--------------------------

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these items with Handles clauses. Assigning a different
    ''' item to one of these fields moves those handlers to the new object. Friend access makes the
    ''' items reachable anywhere in the assembly.
    ''' </summary>
    Friend WithEvents BackNo3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackNo4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackNo5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackNo6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BackNo7ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Score and the staff roll item are separate entries from the BackNo items above, each with
    ''' its own events.
    ''' </summary>
    Friend WithEvents ScoreToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StaffRollKazarigataToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' AutoPlay, AutoPlay1 through AutoPlay3 and AutoPlayOff are five independent fields. Their
    ''' declarations alone do not link them or make any choice among them exclusive.
    ''' </summary>
    Friend WithEvents AutoPlayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlay1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlay2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlay3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AutoPlayOffToolStripMenuItem As ToolStripMenuItem
End Class
