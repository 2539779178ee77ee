' Draws one multi-part sprite onto the CanvasWork bitmap for entry ti1_1. Its position
' ch_Teki1_1_Px/Py anchors every part, and ch_Teki1_1_Rtk1_2, Rt1_2, Rt1_3 and BkfCnt1_1 set the
' pose. Each rotating part gets its own Matrix, built with RotateAt around a pivot, and its own
' Graphics on the same bitmap; fixed parts go through the untransformed CanvasHG. Each rotating
' part is drawn twice, through two matrices with the same pivot and opposite angles, so the copies
' fan out symmetrically and coincide when Rtk1_2 is 0. Draw order sets layering, because each
' DrawImage paints over what is already there.
Option Strict Off
Option Explicit On


Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    'UPGRADE_NOTE: ti1_1 をパラメーター化に変換しました。 次をクリックしてください: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="A9E4979A-37FA-4718-9994-97DD76ED70A7"'
    Public Sub DisplayTeki1_1_Fbs56_No2(ByVal CanvasWork As Bitmap, ByVal ti1_1 As Integer)


        ' Starts the first rotating piece, Fbs2_7 with Fbs2_8. g45 below repeats this piece with
        ' the angle negated.
        Dim g29 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g29)
        ' RotateAt takes degrees, so Rtk1_2 = 10 gives 8 degrees. The pivot x offset sums to 86,
        ' while Fbs2_7 is drawn at offset -94 with width 360, so the pivot is its horizontal
        ' centre. The +90 is half its 180 height, which puts the pivot at the image centre.
        g29.RotateAt(0.8 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 90))      '座標変換行列の設定(g29)

        ' Each transform gets its own Graphics, so its rotation reaches only the images drawn
        ' through it. All of these stay open until the disposals at the end.
        Dim CanvasHG29 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG29.Transform = g29


        ' The +3*Rt1_2 + 3*Rt1_3 term is shared by the whole upper group (Fbs2_1 to Fbs2_8), so
        ' those values shift it vertically as a block.
        CanvasHG29.DrawImage(PicSt2_Fbs2_7.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 360, 180)

        ' The width shrinks as BkfCnt1_1 grows: 150 - 15*4 = 90, and it reaches zero at 10. It
        ' starts at x offset 340, inside Fbs2_8's span of 174 to 354. Because it is drawn first,
        ' Fbs2_8 covers that overlap.
        CanvasHG29.DrawImage(PicSt2_Fbs2_8_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 268 + 166, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 - 18 + 45 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 150 - 15 * ch_Teki1_1_BkfCnt1_1(ti1_1), 118)


        ' Fbs2_8 shares g29 with Fbs2_7, so both turn as one rigid piece about Fbs2_7's centre.
        CanvasHG29.DrawImage(PicSt2_Fbs2_8.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 268, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 - 18 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 180, 240)

        Dim g30 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g30)
        ' The pivot is at offset 54, which is 476 into the 520-wide Fbs2_12 (drawn at -422), near
        ' its right end. The +60 is the vertical middle of its 120 height.
        g30.RotateAt(0.3 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 - 405 + 476, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1) + 60))                                '座標変換行列の設定(g30)

        Dim CanvasHG30 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG30.Transform = g30


        CanvasHG30.DrawImage(PicSt2_Fbs2_12.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 - 405, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 520, 120)

        Dim g31 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g31)
        ' The pivot sits 102 px in from Fbs2_13's left edge (drawn at offset 122) and at half of
        ' its 180 height. The angle sign is the opposite of g29's.
        g31.RotateAt(-0.8 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32 + 102, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1) + 90))                                '座標変換行列の設定(g31)

        Dim CanvasHG31 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG31.Transform = g31


        ' Same shrinking scheme as the other Bkf00 images: BkfCnt1_1 = 3 gives width 70. Drawn
        ' before Fbs2_13 so that piece covers the overlap.
        CanvasHG31.DrawImage(PicSt2_Fbs2_13_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32 + 334, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 + 32 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 100 - 10 * ch_Teki1_1_BkfCnt1_1(ti1_1), 88)


        CanvasHG31.DrawImage(PicSt2_Fbs2_13.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 360, 180)

        Dim g38 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g38)
        ' The pivot is the right edge of Fbs2_0 (drawn at -587, width 520) and the vertical middle
        ' of its 100 height.
        g38.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 447 + 520, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 + 25 + 50))                                '座標変換行列の設定(g38)

        Dim CanvasHG38 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG38.Transform = g38


        CanvasHG38.DrawImage(PicSt2_Fbs2_0.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 447, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 + 25, 520, 100)

        Dim g37 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g37)
        ' The pivot is 274 into the 296-wide Robo0_2. The y point, 60 below its top, is its bottom
        ' edge.
        g37.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 274, ch_Teki1_1_Py(ti1_1) - 114 + 88 + 60))                                        '座標変換行列の設定(g37)

        Dim CanvasHG37 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG37.Transform = g37


        CanvasHG37.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109, ch_Teki1_1_Py(ti1_1) - 114 + 88, 296, 60)

        Dim g39 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g39)
        ' The pivot is Robo0_1's left edge (offset 91) and 49 down its 132 height, so the piece
        ' swings from its left end. It uses the full Rtk1_2 angle, negated.
        g39.RotateAt(-ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 258, ch_Teki1_1_Py(ti1_1) - 114 + 105 + 49))                                        '座標変換行列の設定(g39)

        Dim CanvasHG39 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG39.Transform = g39


        ' Width is 160 - 16*BkfCnt1_1. It starts at offset 393, inside Robo0_1's span of 91 to
        ' 427.
        CanvasHG39.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 + 258 + 302, ch_Teki1_1_Py(ti1_1) - 114 + 105 + 29, 160 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1), 30)


        CanvasHG39.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - 167 + 258, ch_Teki1_1_Py(ti1_1) - 114 + 105, 336, 132)

        Dim CanvasHG As Graphics = Graphics.FromImage(CanvasWork)
        ' The body is drawn unrotated with its top-left at (Px-167, Py-114), so the anchor lies
        ' 167 right and 114 down inside this 364x258 image. It is drawn between the g39 and g42
        ' copies, which puts one copy behind it and one in front.
        CanvasHG.DrawImage(PicSt2_Robo0_0.Image, ch_Teki1_1_Px(ti1_1) - 167, ch_Teki1_1_Py(ti1_1) - 114, 364, 258)

        Dim g42 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g42)
        ' Mirrors g39 with the same pivot and a positive angle. Because it comes after the body,
        ' this copy is in front.
        g42.RotateAt(ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 258, ch_Teki1_1_Py(ti1_1) - 114 + 105 + 49))                                        '座標変換行列の設定(g42)

        Dim CanvasHG42 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG42.Transform = g42


        CanvasHG42.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 + 258 + 302, ch_Teki1_1_Py(ti1_1) - 114 + 105 + 29, 160 - 16 * ch_Teki1_1_BkfCnt1_1(ti1_1), 30)


        CanvasHG42.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(ti1_1) - 167 + 258, ch_Teki1_1_Py(ti1_1) - 114 + 105, 336, 132)

        Dim g43 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g43)
        ' Mirrors g37 with the angle negated. Drawn after the body, so it lies in front of it.
        g43.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 274, ch_Teki1_1_Py(ti1_1) - 114 + 88 + 60))                                        '座標変換行列の設定(g43)

        Dim CanvasHG43 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG43.Transform = g43


        CanvasHG43.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109, ch_Teki1_1_Py(ti1_1) - 114 + 88, 296, 60)

        ' The unrotated upper chain starts here. Each image's offset extends the previous one's,
        ' so moving one piece means adjusting every later sum that repeats its terms.
        CanvasHG.DrawImage(PicSt2_Fbs2_2.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 140, 90)

        CanvasHG.DrawImage(PicSt2_Fbs2_1.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 100, 50)

        CanvasHG.DrawImage(PicSt2_Fbs2_3.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 150, 60)

        CanvasHG.DrawImage(PicSt2_Fbs2_4.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 120, 60)

        ' Width 80 - 8*BkfCnt1_1. It starts at offset 31, inside Fbs2_5's span of -153 to 47, and
        ' is covered there by Fbs2_5.
        CanvasHG.DrawImage(PicSt2_Fbs2_5_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 + 184, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 + 25 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 80 - 8 * ch_Teki1_1_BkfCnt1_1(ti1_1), 52)

        CanvasHG.DrawImage(PicSt2_Fbs2_5.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 200, 100)

        ' Width 60 - 6*BkfCnt1_1, starting inside Fbs2_6's right end (150 against 162).
        CanvasHG.DrawImage(PicSt2_Fbs2_6_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 408, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 + 20 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 60 - 6 * ch_Teki1_1_BkfCnt1_1(ti1_1), 48)

        CanvasHG.DrawImage(PicSt2_Fbs2_6.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 420, 100)

        Dim g45 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g45)
        ' Same pivot and images as g29 with the angle negated. At Rtk1_2 = 0 this copy lies
        ' exactly on the first one.
        g45.RotateAt(-0.8 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1) + 90))                                  '座標変換行列の設定(g45)

        Dim CanvasHG45 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG45.Transform = g45


        CanvasHG45.DrawImage(PicSt2_Fbs2_7.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 360, 180)

        CanvasHG45.DrawImage(PicSt2_Fbs2_8_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 268 + 166, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 - 18 + 45 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 150 - 15 * ch_Teki1_1_BkfCnt1_1(ti1_1), 118)


        CanvasHG45.DrawImage(PicSt2_Fbs2_8.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 268, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 - 18 + 3 * ch_Teki1_1_Rt1_2(ti1_1) + 3 * ch_Teki1_1_Rt1_3(ti1_1), 180, 240)

        Dim g46 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g46)
        ' Mirror of g38, drawn over the upper chain.
        g46.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 447 + 520, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 + 25 + 50))                                        '座標変換行列の設定(g46)

        Dim CanvasHG46 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG46.Transform = g46


        CanvasHG46.DrawImage(PicSt2_Fbs2_0.Image, ch_Teki1_1_Px(ti1_1) - 167 - 109 + 136 - 447, ch_Teki1_1_Py(ti1_1) - 114 + 88 - 25 + 25, 520, 100)

        ' The lower group subtracts 3*Rt1_2 + 3*Rt1_3 where the upper group adds it. Since y grows
        ' downward, Rt1_2 = 2 and Rt1_3 = 1 move the upper group 9 px down and the lower group 9
        ' px up, bringing them closer.
        CanvasHG.DrawImage(PicSt2_Fbs2_11.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 316, 154)

        Dim g28 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g28)
        ' Mirror of g30: same pivot, angle negated.
        g28.RotateAt(-0.3 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 - 405 + 476, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1) + 60))                                 '座標変換行列の設定(g28)

        Dim CanvasHG28 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG28.Transform = g28


        CanvasHG28.DrawImage(PicSt2_Fbs2_12.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 - 405, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 520, 120)

        Dim g27 As Drawing2D.Matrix = New Drawing2D.Matrix()                              '座標変換行列のインスタンス生成(g27)
        ' Mirror of g31: same pivot, angle negated.
        g27.RotateAt(0.8 * ch_Teki1_1_Rtk1_2(ti1_1), New Point(ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32 + 102, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1) + 90))                                    '座標変換行列の設定(g27)

        Dim CanvasHG27 As Graphics = Graphics.FromImage(CanvasWork)


        CanvasHG27.Transform = g27


        CanvasHG27.DrawImage(PicSt2_Fbs2_13_Bkf00.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32 + 334, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 + 32 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 100 - 10 * ch_Teki1_1_BkfCnt1_1(ti1_1), 88)


        CanvasHG27.DrawImage(PicSt2_Fbs2_13.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18 - 59 + 107 + 32, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 10 + 43 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 360, 180)

        ' Fbs2_10 and Fbs2_9 come last, unrotated, so they sit on top of every lower part.
        CanvasHG.DrawImage(PicSt2_Fbs2_10.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227 - 18, ch_Teki1_1_Py(ti1_1) - 114 + 152 + 65 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 240, 80)

        CanvasHG.DrawImage(PicSt2_Fbs2_9.Image, ch_Teki1_1_Px(ti1_1) - 167 + 227, ch_Teki1_1_Py(ti1_1) - 114 + 152 - 3 * ch_Teki1_1_Rt1_2(ti1_1) - 3 * ch_Teki1_1_Rt1_3(ti1_1), 120, 120)

        ' Every draw is finished before any disposal. The matrices are released only after all the
        ' Graphics objects that took them as transforms.
        CanvasHG.Dispose()
        CanvasHG29.Dispose()
        CanvasHG30.Dispose()
        CanvasHG31.Dispose()
        CanvasHG38.Dispose()
        CanvasHG37.Dispose()
        CanvasHG39.Dispose()
        CanvasHG42.Dispose()
        CanvasHG43.Dispose()
        CanvasHG45.Dispose()
        CanvasHG46.Dispose()
        CanvasHG28.Dispose()
        CanvasHG27.Dispose()
        g29.Dispose()
        g30.Dispose()
        g31.Dispose()
        g38.Dispose()
        g37.Dispose()
        g39.Dispose()
        g42.Dispose()
        g43.Dispose()
        g45.Dispose()
        g46.Dispose()
        g28.Dispose()
        g27.Dispose()
    End Sub


End Class
