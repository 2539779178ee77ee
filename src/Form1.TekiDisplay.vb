' Draws each active enemy of one enemy group onto the bitmap passed in, and finishes off enemies
' whose explosion has run long enough. One loop walks the parallel ch_Teki1_1_* arrays by slot
' index, and the index range (plus m_Back_No for some ranges) picks the sprite set and layout, so
' each slot's meaning is fixed by its position. Some slots first call Teki1_1_Kaihei2_8,
' Teki1_1_Kaihei2_6 or RoboFoot1_1_KakuDo2 and then read the angle and offset arrays. When an
' explosion ends, the method writes back position, flags, kill count and the score field chosen by
' m_Jiki_No. Option Strict Off lets Double products such as 0.5 * angle pass straight into the
' Single parameters of RotateAt and DrawImage.
Option Strict Off
Option Explicit On

Partial Public Class Form1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' CanvasWork is only drawn on and is never disposed here. Every Graphics object is opened on
    ''' it and closed inside this method, so the caller keeps ownership of the bitmap. Later
    ''' DrawImage calls paint over earlier ones, so within each block the statement order is the
    ''' back-to-front layering of the parts.
    ''' </summary>
    Sub DisplayTeki1_1(CanvasWork As Bitmap)
        ' Slot index into all the ch_Teki1_1_* arrays. The sprite and layout rules below branch on
        ' its value.
        Dim a As Integer
        ' Reassigned many times. A new Graphics is made from CanvasWork for each draw or rotated
        ' group, so a Transform set for one part cannot carry over to the next.
        Dim g As Graphics
        ' Rotation matrix for the current part. It is created, assigned to g.Transform and
        ' disposed together with that g.
        Dim mat As Drawing2D.Matrix

        '------------------------------------------------------------
        'フォーム全体に敵１グループ１を描画
        '------------------------------------------------------------
        For a = 0 To ch_Teki1_1_MAX
            ' Only slots flagged exactly 1 are drawn or advanced. Inactive slots are skipped
            ' whole, and their explosion counters do not move.
            If ch_Teki1_1_Active(a) = 1 Then
                ' BonBon = 0 means the enemy is drawn. A positive value means it is exploding and
                ' is handled further down, where it is not drawn. A negative value matches neither
                ' branch, so nothing happens for it.
                If ch_Teki1_1_BonBon(a) = 0 Then
                    'ザコ1・\の敵
                    If a >= 0 And a <= 2 Then

                        ' Sprites for slots 0–2 are drawn only when m_Back_No is 1 to 7. For any
                        ' other value these slots stay active but are invisible.
                        If m_Back_No >= 1 And m_Back_No <= 7 Then
                            ' The 40x40 sprite starts at Px-5, so its centre is Px+15, Py+15.
                            ' Rotating about that point spins the sprite in place by
                            ' ch_Teki1_1_Mr1_1(a) degrees.
                            mat = New Drawing2D.Matrix
                            mat.RotateAt(ch_Teki1_1_Mr1_1(a), New Point(ch_Teki1_1_Px(a) + 15, ch_Teki1_1_Py(a) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mat
                            ' Flame strip behind the body. In VB `\` binds looser than `*`, so 20
                            ' * 7 \ 4 = 140 \ 4 = 35, which puts the strip at Px+30. Its width is
                            ' 5 * ch_Teki1_1_BkfCnt1_1(a), for example 5 * 4 = 20 px, and it
                            ' collapses to nothing when the count is 0.
                            g.DrawImage(PicZak1y_Bkf00.Image, ch_Teki1_1_Px(a) - 5 + 20 * 7 \ 4, ch_Teki1_1_Py(a) - 5 + 5, 5 * ch_Teki1_1_BkfCnt1_1(a), 26)

                            ' The body is drawn after the flame so that it covers it. Both draws
                            ' share the same rotation.
                            g.DrawImage(PicZak1y.Image, ch_Teki1_1_Px(a) - 5, ch_Teki1_1_Py(a) - 5, 40, 40)
                            ' g is disposed before mat: the matrix was assigned to g.Transform,
                            ' and both must be released on every path.
                            g.Dispose()
                            mat.Dispose()
                        End If

                    End If

                    'ザコ1・│の敵
                    If a >= 3 And a <= 6 Then
                        ' Same m_Back_No gate as slots 0–2, but no Transform is set, so these
                        ' sprites are always drawn upright.
                        If m_Back_No >= 1 And m_Back_No <= 7 Then
                            ' The flame and the body each get their own Graphics. With no
                            ' rotation, the effect is the same as one shared Graphics.
                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak1y_Bkf00.Image, ch_Teki1_1_Px(a) - 5 + 20 * 7 \ 4, ch_Teki1_1_Py(a) - 5 + 5, 5 * ch_Teki1_1_BkfCnt1_1(a), 26)
                            g.Dispose()

                            g = Graphics.FromImage(CanvasWork)
                            g.DrawImage(PicZak1y.Image, ch_Teki1_1_Px(a) - 5, ch_Teki1_1_Py(a) - 5, 40, 40)
                            g.Dispose()
                        End If

                    End If

                    'ザコ2・\の敵
                    If a >= 7 And a <= 11 Then
                        ' Slots 7–11 use the larger 50x50 sprite. It starts at Px-10, so its
                        ' centre is again Px+15, Py+15, matching the pivot below.
                        If m_Back_No >= 1 And m_Back_No <= 7 Then

                            mat = New Drawing2D.Matrix
                            mat.RotateAt(ch_Teki1_1_Mr1_1(a), New Point(ch_Teki1_1_Px(a) + 15, ch_Teki1_1_Py(a) + 15))
                            g = Graphics.FromImage(CanvasWork)
                            g.Transform = mat
                            ' The flame x offset is 9 * 5 = 45 from the sprite's left edge, which
                            ' is Px+35. Its width grows 6 px per ch_Teki1_1_BkfCnt1_1 step, and
                            ' its height is fixed at 40.
                            g.DrawImage(PicZak2y_Bkf00.Image, ch_Teki1_1_Px(a) - 10 + 9 * 5, ch_Teki1_1_Py(a) - 10 + 5, 6 * ch_Teki1_1_BkfCnt1_1(a), 40)
                            g.DrawImage(PicZak2y.Image, ch_Teki1_1_Px(a) - 10, ch_Teki1_1_Py(a) - 10, 50, 50)
                            g.Dispose()
                            mat.Dispose()
                        End If
                    End If

                    'ザコ2・│の敵
                    If a >= 12 And a <= 17 Then
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicZak2y_Bkf00.Image, ch_Teki1_1_Px(a) - 10 + 9 * 5, ch_Teki1_1_Py(a) - 10 + 5, 6 * ch_Teki1_1_BkfCnt1_1(a), 40)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicZak2y.Image, ch_Teki1_1_Px(a) - 10, ch_Teki1_1_Py(a) - 10, 50, 50)
                        g.Dispose()
                    End If

                    'ステージ2・ロボの敵本体外部用の点杖
                    If a = 18 Then
                        ' Called before any drawing so the angle values it may update
                        ' (Rt1_2..Rt1_6) are current when the offsets below are computed.
                        Teki1_1_Kaihei2_8(a)
                        g = Graphics.FromImage(CanvasWork)
                        ' Every coordinate in this block is written as Px/Py minus the same chain
                        ' 75, 49, 30, 42 plus a per-part offset. Changing one part's position
                        ' means editing only its last term.
                        g.DrawImage(PicSt2_Sfs0_4.Image, ch_Teki1_1_Px(a) - 75 - 49 - 4, ch_Teki1_1_Py(a) - 30 - 42 + 60, 50, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The same 250x20 image is drawn three times: here unrotated, then at one
                        ' angle, then at twice that angle. This fans the copies out from a common
                        ' hinge.
                        g.DrawImage(PicSt2_Sfs0_8.Image, ch_Teki1_1_Px(a) - 75 - 49 + 49, ch_Teki1_1_Py(a) - 30 - 42 + 9, 250, 20)
                        g.Dispose()
                        mat = New Drawing2D.Matrix
                        ' The angle alternates sign over Rt1_2..Rt1_6. For example, Rt1_2=3 and
                        ' the rest 0 gives -6 degrees here and -12 in the next copy. The pivot
                        ' (Px-75, Py-53) is the left edge at mid-height of the image drawn at
                        ' (Px-75, Py-63) with height 20.
                        mat.RotateAt(-2 * ch_Teki1_1_Rt1_2(a) + 2 * ch_Teki1_1_Rt1_3(a) - 2 * ch_Teki1_1_Rt1_4(a) + 2 * ch_Teki1_1_Rt1_5(a) - 2 * ch_Teki1_1_Rt1_6(a), New Point(ch_Teki1_1_Px(a) - 75 - 49 + 49, ch_Teki1_1_Py(a) - 30 - 42 + 9 + 10))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs0_8.Image, ch_Teki1_1_Px(a) - 75 - 49 + 49, ch_Teki1_1_Py(a) - 30 - 42 + 9, 250, 20)
                        g.Dispose()
                        mat.Dispose()
                        mat = New Drawing2D.Matrix
                        mat.RotateAt(-4 * ch_Teki1_1_Rt1_2(a) + 4 * ch_Teki1_1_Rt1_3(a) - 4 * ch_Teki1_1_Rt1_4(a) + 4 * ch_Teki1_1_Rt1_5(a) - 4 * ch_Teki1_1_Rt1_6(a), New Point(ch_Teki1_1_Px(a) - 75 - 49 + 49, ch_Teki1_1_Py(a) - 30 - 42 + 9 + 10))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs0_8.Image, ch_Teki1_1_Px(a) - 75 - 49 + 49, ch_Teki1_1_Py(a) - 30 - 42 + 9, 250, 20)
                        g.Dispose()
                        mat.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' Drawn after the three fanned copies so that it covers their shared hinge
                        ' end.
                        g.DrawImage(PicSt2_Sfs0_3.Image, ch_Teki1_1_Px(a) - 75 - 49, ch_Teki1_1_Py(a) - 30 - 42, 80, 100)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs0_5.Image, ch_Teki1_1_Px(a) - 75 - 49 - 70, ch_Teki1_1_Py(a) - 30 - 42 + 34, 100, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The x position slides left 3 px for each unit of ch_Teki1_1_Rt1_2(a).
                        ' The y offset 34 + 32 + 49 places it below the part drawn next.
                        g.DrawImage(PicSt2_Sfs0_7.Image, ch_Teki1_1_Px(a) - 75 - 49 - 70 - 48 - 224 + 30 - 3 * ch_Teki1_1_Rt1_2(a), ch_Teki1_1_Py(a) - 30 - 42 + 34 + 32 + 49, 280, 40)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs0_6.Image, ch_Teki1_1_Px(a) - 75 - 49 - 70 - 48, ch_Teki1_1_Py(a) - 30 - 42 + 34 + 32, 100, 60)
                        g.Dispose()
                        mat = New Drawing2D.Matrix
                        ' With Rt1_3..Rt1_5 all 0 the arm sits at 135 degrees. Each unit of those
                        ' three values turns it back 4.5 degrees; for example, a total of 10 gives
                        ' 135 - 45 = 90. The pivot is (Px-55, Py+15).
                        mat.RotateAt(135 - 4.5 * ch_Teki1_1_Rt1_3(a) - 4.5 * ch_Teki1_1_Rt1_4(a) - 4.5 * ch_Teki1_1_Rt1_5(a), New Point(ch_Teki1_1_Px(a) - 75 + 20, ch_Teki1_1_Py(a) - 30 + 45))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs0_0.Image, ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30, 180, 90)
                        ' Flame for the rotated arm. Its y is shifted by the value of
                        ' ch_Teki1_1_Bkf1_1_Hn1_1_MAX, and its width is 10 px per
                        ' ch_Teki1_1_BkfCnt1_1 step, so it turns together with the arm.
                        g.DrawImage(PicSt2_Sfs0_1_Bkf00.Image, ch_Teki1_1_Px(a) - 75 + 105 + 103, ch_Teki1_1_Py(a) - 30 + 18 + ch_Teki1_1_Bkf1_1_Hn1_1_MAX, 10 * ch_Teki1_1_BkfCnt1_1(a), 72)
                        g.DrawImage(PicSt2_Sfs0_1.Image, ch_Teki1_1_Px(a) - 75 + 105, ch_Teki1_1_Py(a) - 30 + 18, 120, 120)
                        ' The last image under this transform, so it lies on top of the other
                        ' three pieces that share the rotation.
                        g.DrawImage(PicSt2_Sfs0_2.Image, ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30 + 21, 100, 120)
                        g.Dispose()
                        mat.Dispose()

                    End If

                    'ステージ2・ロボの敵本体外部用の点舌口
                    If a = 19 Or a = 20 Then
                        g = Graphics.FromImage(CanvasWork)
                        ' The flame starts at Px+70, just past the right end of the 140-px-wide
                        ' body drawn next, and grows 8 px per count step.
                        g.DrawImage(PicSt2_Sfs0_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(a) - 55 + 125, ch_Teki1_1_Py(a) - 13 + 11, 8 * ch_Teki1_1_BkfCnt1_1(a), 36)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The body's drawn height is the value of ch_Teki1_1_MAX, so changing that
                        ' bound also changes this sprite's height.
                        g.DrawImage(PicSt2_Sfs0_0_Op0_0.Image, ch_Teki1_1_Px(a) - 55, ch_Teki1_1_Py(a) - 13, 140, ch_Teki1_1_MAX)
                        g.Dispose()
                    End If

                    'ステージ2・ロボの敵足０・１
                    If a >= 21 And a <= ch_Teki1_1_Bkf1_1_Hn1_1_MAX Then
                        ' Updates the value read from ch_Teki1_1_Rtk1_2 for this slot before the
                        ' limb rotations are built.
                        RoboFoot1_1_KakuDo2(a)

                        ' The limbs are drawn in mirrored pairs around the body. The far pair
                        ' turns by +0.5 and -1 times ch_Teki1_1_Rtk1_2, the body goes on top, then
                        ' the near pair turns by +1 and -0.5. Rtk1_2=20 gives +10/-20 behind and
                        ' +20/-10 in front.
                        mat = New Drawing2D.Matrix
                        ' The pivot (Px-2, Py+34) is the bottom edge of the 296x60 part, 22 px
                        ' from its right end, so the part swings about that joint.
                        mat.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 274, ch_Teki1_1_Py(a) - 114 + 88 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(a) - 167 - 109, ch_Teki1_1_Py(a) - 114 + 88, 296, 60)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The pivot (Px+91, Py+40) is on the left edge of the 336x132 part, 49 px
                        ' down, so it turns about its inner end.
                        mat.RotateAt(0 - ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105 + 49))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The flame sits 302 px into the part and shrinks as the count rises: 160
                        ' - 16 * n. For example n=3 gives 112 px, and n=10 gives 0.
                        g.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(a) - 167 + 258 + 302, ch_Teki1_1_Py(a) - 114 + 105 + 29, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 30)
                        g.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105, 336, 132)
                        g.Dispose()
                        mat.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        ' The unrotated 364x258 body is drawn between the two limb pairs, so it
                        ' hides the far pair's joints and is itself overlapped by the near pair.
                        g.DrawImage(PicSt2_Robo0_0.Image, ch_Teki1_1_Px(a) - 167, ch_Teki1_1_Py(a) - 114, 364, 258)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        ' Opposite sign to the far copy drawn earlier, so the two copies of this
                        ' part open and close like a stride.
                        mat.RotateAt(ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105 + 49))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(a) - 167 + 258 + 302, ch_Teki1_1_Py(a) - 114 + 105 + 29, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 30)
                        g.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105, 336, 132)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The same pivot as the first far-side part, with the opposite half angle.
                        mat.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 274, ch_Teki1_1_Py(a) - 114 + 88 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(a) - 167 - 109, ch_Teki1_1_Py(a) - 114 + 88, 296, 60)
                        g.Dispose()
                        mat.Dispose()
                    End If

                    'ステージ2・虎の敵足０・１
                    If a = 24 Then
                        ' Both helpers run before drawing, so the Rtk1_2 value and any other
                        ' values they update are fresh for this slot.
                        Teki1_1_Kaihei2_8(a)
                        RoboFoot1_1_KakuDo2(a)

                        mat = New Drawing2D.Matrix
                        ' The pivot (Px-75, Py+15) is the left edge at mid-height of the 180x90
                        ' image. The +1 times Rtk1_2 copy is drawn first, behind the body parts,
                        ' and the -1 copy comes last, in front.
                        mat.RotateAt(1 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30 + 45))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs1_0.Image, ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30, 180, 90)
                        ' The x offsets here use the value of ch_Jiki1_1_Bakuhatuen1_1_0_MAX. The
                        ' flame sits 75 + 19 px further right and 33 px lower than the 110x180
                        ' part it trails, with a width of 11 px per count step.
                        g.DrawImage(PicSt2_Sfs1_1_Bkf00.Image, ch_Teki1_1_Px(a) - 75 + ch_Jiki1_1_Bakuhatuen1_1_0_MAX + 75 + 19, ch_Teki1_1_Py(a) - 30 - 55 + 33, 11 * ch_Teki1_1_BkfCnt1_1(a), 102)
                        g.DrawImage(PicSt2_Sfs1_1.Image, ch_Teki1_1_Px(a) - 75 + ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Teki1_1_Py(a) - 30 - 55, 110, 180)
                        g.Dispose()
                        mat.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The parts up to the second rotated copy are drawn upright. Because each
                        ' later draw covers the earlier ones, the order here is the front-to-back
                        ' stacking of the pieces.
                        g.DrawImage(PicSt2_Sfs1_4.Image, ch_Teki1_1_Px(a) - 75 - 65 + 45 + 61, ch_Teki1_1_Py(a) - 30 + 51 + 52 + 44, 50, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_3.Image, ch_Teki1_1_Px(a) - 75 - 65 + 45, ch_Teki1_1_Py(a) - 30 + 51 + 52, 150, 60)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_2.Image, ch_Teki1_1_Px(a) - 75 - 65, ch_Teki1_1_Py(a) - 30 + 51, 150, 60)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_5.Image, ch_Teki1_1_Px(a) - 75 - 65 + 45 + 61 - 113, ch_Teki1_1_Py(a) - 30 + 51 + 52 + 44 + 21, 260, 40)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' This part and the three after it are raised by the value of
                        ' ch_Teki1_1_Bkf1_1_Hn1_1_MAX, so all four move together if that value
                        ' changes.
                        g.DrawImage(PicSt2_Sfs1_7.Image, ch_Teki1_1_Px(a) - 75 - 65 - 48 + 24, ch_Teki1_1_Py(a) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21, 50, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_6.Image, ch_Teki1_1_Px(a) - 75 - 65 - 48, ch_Teki1_1_Py(a) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX, 100, 46)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_9.Image, ch_Teki1_1_Px(a) - 75 - 65 - 48 + 24 - 41 - 65, ch_Teki1_1_Py(a) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21 + 31 - 6, 100, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_8.Image, ch_Teki1_1_Px(a) - 75 - 65 - 48 + 24 - 41, ch_Teki1_1_Py(a) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21 + 31, 80, 40)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' A 340-px-wide part whose left edge is 264 px left of the one above it,
                        ' so most of it reaches out to the left.
                        g.DrawImage(PicSt2_Sfs1_10.Image, ch_Teki1_1_Px(a) - 75 - 65 - 48 + 24 - 41 - 264, ch_Teki1_1_Py(a) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21 + 31 + 33, 340, 38)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' A large 176x204 image drawn last among the upright parts, so it covers
                        ' everything before it except the rotated copy that follows.
                        g.DrawImage(PicSt2_Sfs1_11.Image, ch_Teki1_1_Px(a) - 75 + 20, ch_Teki1_1_Py(a) - 30 - 124, 176, 204)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        ' A mirror of the first rotated copy with the angle negated. Drawn last,
                        ' it lies in front of the whole figure.
                        mat.RotateAt(-1 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30 + 45))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs1_0.Image, ch_Teki1_1_Px(a) - 75, ch_Teki1_1_Py(a) - 30, 180, 90)
                        g.DrawImage(PicSt2_Sfs1_1_Bkf00.Image, ch_Teki1_1_Px(a) - 75 + ch_Jiki1_1_Bakuhatuen1_1_0_MAX + 75 + 19, ch_Teki1_1_Py(a) - 30 - 55 + 33, 11 * ch_Teki1_1_BkfCnt1_1(a), 102)
                        g.DrawImage(PicSt2_Sfs1_1.Image, ch_Teki1_1_Px(a) - 75 + ch_Jiki1_1_Bakuhatuen1_1_0_MAX, ch_Teki1_1_Py(a) - 30 - 55, 110, 180)
                        g.Dispose()
                        mat.Dispose()

                    End If

                    'ステージ2・虎の敵本体用の点舌口
                    If a >= 25 And a <= 28 Then
                        ' This range calls Teki1_1_Kaihei2_6 instead of the _8 helper and does not
                        ' call RoboFoot1_1_KakuDo2. Only Rt1_2..Rt1_5 are read below.
                        Teki1_1_Kaihei2_6(a)

                        g = Graphics.FromImage(CanvasWork)
                        ' x moves 2 px left per unit of Rt1_2. y moves -2 per Rt1_3 and +2 per
                        ' Rt1_4 and per Rt1_5. For example, Rt1_3=2 and Rt1_4=1 give a net y shift
                        ' of -2.
                        g.DrawImage(PicSt2_Sfs1_0_Op0_1.Image, ch_Teki1_1_Px(a) - 15 - 70 + 20 - 2 * ch_Teki1_1_Rt1_2(a), ch_Teki1_1_Py(a) - 25 + 30 - 2 * ch_Teki1_1_Rt1_3(a) + 2 * ch_Teki1_1_Rt1_4(a) + 2 * ch_Teki1_1_Rt1_5(a), 100, 40)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The flame starts 53 px into the 60-px-wide body that is drawn over it
                        ' next, and it widens 8 px per count step.
                        g.DrawImage(PicSt2_Sfs1_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(a) - 15 + 53, ch_Teki1_1_Py(a) - 25 + 17, 8 * ch_Teki1_1_BkfCnt1_1(a), 52)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs1_0_Op0_0.Image, ch_Teki1_1_Px(a) - 15, ch_Teki1_1_Py(a) - 25, 60, 80)
                        g.Dispose()
                    End If

                    'ステージ2・巨人型の敵本体外部用
                    If a >= 29 And a <= 32 Then
                        ' This block repeats the slot-21 limb and body drawing (the Robo0_* parts)
                        ' with the same pivots. It adds the Sfs4 parts on both sides, so a change
                        ' to the shared layout must be made in both places.
                        Teki1_1_Kaihei2_8(a)
                        RoboFoot1_1_KakuDo2(a)

                        mat = New Drawing2D.Matrix
                        ' The pivot is 210 px into the 420x100 part (its horizontal middle) and 50
                        ' px down (its vertical middle). The whole part, and its flame, is raised
                        ' by the value of ch_Teki1_1_Bkf1_1_Hn1_1_MAX.
                        mat.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104 + 210, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 50))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        ' The flame is 80 - 8 * n wide: n=5 gives 40 px, and n=10 gives 0. It
                        ' starts 412 px into the 420-px-wide part it follows.
                        g.DrawImage(PicSt2_Sfs4_7_Bkf00.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104 + 412, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 20, 80 - (80 \ 10) * ch_Teki1_1_BkfCnt1_1(a), 48)
                        g.DrawImage(PicSt2_Sfs4_7.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63, 420, 100)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The pivot is the right edge at mid-height of the 520x100 part (offset
                        ' -441 + 520 = +79 from its left, y + 50), so the part swings about its
                        ' right end.
                        mat.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441 + 520, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16 + 50))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs4_5.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16, 520, 100)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 274, ch_Teki1_1_Py(a) - 114 + 88 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(a) - 167 - 109, ch_Teki1_1_Py(a) - 114 + 88, 296, 60)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(0 - ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105 + 49))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(a) - 167 + 258 + 302, ch_Teki1_1_Py(a) - 114 + 105 + 29, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 30)
                        g.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105, 336, 132)
                        g.Dispose()
                        mat.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Robo0_0.Image, ch_Teki1_1_Px(a) - 167, ch_Teki1_1_Py(a) - 114, 364, 258)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105 + 49))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_1_Bkf00.Image, ch_Teki1_1_Px(a) - 167 + 258 + 302, ch_Teki1_1_Py(a) - 114 + 105 + 29, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 30)
                        g.DrawImage(PicSt2_Robo0_1.Image, ch_Teki1_1_Px(a) - 167 + 258, ch_Teki1_1_Py(a) - 114 + 105, 336, 132)
                        g.Dispose()
                        mat.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 274, ch_Teki1_1_Py(a) - 114 + 88 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Robo0_2.Image, ch_Teki1_1_Px(a) - 167 - 109, ch_Teki1_1_Py(a) - 114 + 88, 296, 60)
                        g.Dispose()
                        mat.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        ' The upright Sfs4 parts are drawn after the near limb pair. Their
                        ' stacking order is set by this sequence: each part covers the ones before
                        ' it.
                        g.DrawImage(PicSt2_Sfs4_0.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166, ch_Teki1_1_Py(a) - 114 + 88 - 24, 50, 50)
                        g.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs4_2.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67, 140, 90)
                        g.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs4_1.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1, 100, 50)
                        g.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs4_3.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30, 150, 60)
                        g.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs4_4.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82 - 32, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30 - 14, 120, 60)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The second copy of the 520x100 part uses the opposite half angle about
                        ' the same pivot, mirroring the copy drawn near the start of this block.
                        mat.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441 + 520, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16 + 50))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs4_5.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16, 520, 100)
                        g.Dispose()
                        mat.Dispose()

                        g = Graphics.FromImage(CanvasWork)
                        ' The flame for the 200x100 part drawn next sits 178 px into it. Its
                        ' width, 80 - 8 * n, shrinks as the count rises.
                        g.DrawImage(PicSt2_Sfs4_6_Bkf00.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 + 178, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 22, 80 - (80 \ 10) * ch_Teki1_1_BkfCnt1_1(a), 52)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs4_6.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX, 200, 100)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The last copy, with the negative half angle, mirrors the first rotated
                        ' draw of this block and is drawn on top of everything else in the block.
                        mat.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104 + 210, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 50))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs4_7_Bkf00.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104 + 412, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63 + 20, 80 - (80 \ 10) * ch_Teki1_1_BkfCnt1_1(a), 48)
                        g.DrawImage(PicSt2_Sfs4_7.Image, ch_Teki1_1_Px(a) - 167 - 109 + 166 - 33 - 10 + 3 - 104, ch_Teki1_1_Py(a) - 114 + 88 - 24 - 1 - 67 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX - 63, 420, 100)
                        g.Dispose()
                        mat.Dispose()

                    End If

                    'ステージ2・子どもの敵本体外部用
                    If a = 33 Then
                        Teki1_1_Kaihei2_8(a)
                        RoboFoot1_1_KakuDo2(a)

                        mat = New Drawing2D.Matrix
                        ' The pivot (Px-80, Py+15) is the left edge, 60 px down, of the 190x120
                        ' part. The +0.8 times Rtk1_2 copy is drawn behind and the -0.8 copy in
                        ' front. For example, Rtk1_2=10 gives +8 and -8 degrees.
                        mat.RotateAt(0.8 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 80, ch_Teki1_1_Py(a) - 45 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs2_0.Image, ch_Teki1_1_Px(a) - 80, ch_Teki1_1_Py(a) - 45, 190, 120)
                        ' The flame is 160 - 16 * n wide. It sits 126 px into the 150x240 part,
                        ' and its top is 53 px lower than that part's top.
                        g.DrawImage(PicSt2_Sfs2_1_Bkf00.Image, ch_Teki1_1_Px(a) - 80 + 138 + 126, ch_Teki1_1_Py(a) - 45 - 67 + 53, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 130)
                        g.DrawImage(PicSt2_Sfs2_1.Image, ch_Teki1_1_Px(a) - 80 + 138, ch_Teki1_1_Py(a) - 45 - 67, 150, 240)
                        g.Dispose()
                        mat.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_4.Image, ch_Teki1_1_Px(a) - 80 - 125 + 36 - 112, ch_Teki1_1_Py(a) - 45 + 70 - 4 + 133, 150, 46)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_3.Image, ch_Teki1_1_Px(a) - 80 - 125 + 36, ch_Teki1_1_Py(a) - 45 + 70 - 4, 150, 240)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        ' The pivot is the right edge (-271 + 350) at mid-height (+35) of the
                        ' 350x70 part, which is drawn twice with -0.5 and +0.5 times Rtk1_2.
                        mat.RotateAt(-0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125 - 271 + 350, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74 - 24 + 35))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs2_8.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125 - 271, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74 - 24, 350, 70)
                        g.Dispose()
                        mat.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' Drawn between the two rotated copies, so it covers the first copy's
                        ' hinge but lies under the second.
                        g.DrawImage(PicSt2_Sfs2_6.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66 - 31, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 28, 130, 114)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_9.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125 + 50, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74 - 28, 50, 50)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(0.5 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125 - 271 + 350, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74 - 24 + 35))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs2_8.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125 - 271, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74 - 24, 350, 70)
                        g.Dispose()
                        mat.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_7.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66 - 125, ch_Teki1_1_Py(a) - 45 + 70 - 25 + 74, 150, 70)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_5.Image, ch_Teki1_1_Px(a) - 80 - 125 - 66, ch_Teki1_1_Py(a) - 45 + 70 - 25, 150, 80)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The largest upright part is drawn last before the front rotated copy,
                        ' covering the other upright pieces.
                        g.DrawImage(PicSt2_Sfs2_2.Image, ch_Teki1_1_Px(a) - 80 - 125, ch_Teki1_1_Py(a) - 45 + 70, 250, 130)
                        g.Dispose()

                        mat = New Drawing2D.Matrix
                        mat.RotateAt(-0.8 * ch_Teki1_1_Rtk1_2(a), New Point(ch_Teki1_1_Px(a) - 80, ch_Teki1_1_Py(a) - 45 + 60))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = mat
                        g.DrawImage(PicSt2_Sfs2_0.Image, ch_Teki1_1_Px(a) - 80, ch_Teki1_1_Py(a) - 45, 190, 120)
                        g.DrawImage(PicSt2_Sfs2_1_Bkf00.Image, ch_Teki1_1_Px(a) - 80 + 138 + 126, ch_Teki1_1_Py(a) - 45 - 67 + 53, 160 - ((160 \ 10) * ch_Teki1_1_BkfCnt1_1(a)), 130)
                        g.DrawImage(PicSt2_Sfs2_1.Image, ch_Teki1_1_Px(a) - 80 + 138, ch_Teki1_1_Py(a) - 45 - 67, 150, 240)
                        g.Dispose()
                        mat.Dispose()
                    End If

                    'ステージ2・子どもの敵本体用の点舌口
                    If a = 34 Or a = 35 Then
                        ' Like slots 25–28, these use the _6 helper and only the Rt values read
                        ' below.
                        Teki1_1_Kaihei2_6(a)

                        g = Graphics.FromImage(CanvasWork)
                        ' x moves 4 px left per unit of Rt1_3, and y moves 2 px down per unit of
                        ' Rt1_4. For example, Rt1_3=3 and Rt1_4=1 give a shift of (-12, +2).
                        g.DrawImage(PicSt2_Sfs2_2_Op0_0.Image, ch_Teki1_1_Px(a) - 20 - 39 - 116 + 40 - 4 * ch_Teki1_1_Rt1_3(a), ch_Teki1_1_Py(a) - 40 + 25 + 38 - 20 + 2 * ch_Teki1_1_Rt1_4(a), 150, 28)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The x position slides 3 px left per unit of Rt1_2. The y position is
                        ' fixed.
                        g.DrawImage(PicSt2_Sfs2_1_Op0_0.Image, ch_Teki1_1_Px(a) - 20 - 39 + 30 - 3 * ch_Teki1_1_Rt1_2(a), ch_Teki1_1_Py(a) - 40 + 25, 50, 50)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The flame starts 61 px into the 70-px-wide body that covers it next, and
                        ' it widens 9 px per count step.
                        g.DrawImage(PicSt2_Sfs2_0_Op0_0_Bkf00.Image, ch_Teki1_1_Px(a) - 20 + 61, ch_Teki1_1_Py(a) - 40 + 22, 9 * ch_Teki1_1_BkfCnt1_1(a), 62)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_0_Op0_0.Image, ch_Teki1_1_Px(a) - 20, ch_Teki1_1_Py(a) - 40, 70, 110)
                        g.Dispose()

                    End If

                    'ステージ2・ドロイドの敵本体用の点舌口
                    If a = 36 Or a = 37 Then
                        Teki1_1_Kaihei2_6(a)
                        g = Graphics.FromImage(CanvasWork)
                        ' (1.5 + 0.1) is a Double, so the whole y expression is Double. CSng turns
                        ' it into a Single for DrawImage. For example, Rt1_3=5 and the others 0
                        ' give y = Py + 18 - 8.
                        g.DrawImage(PicSt2_Sfs2_1_Op1_0.Image, ch_Teki1_1_Px(a) - 10 - 54 + 30 - 3 * ch_Teki1_1_Rt1_2(a), CSng(ch_Teki1_1_Py(a) - 10 + 28 - (1.5 + 0.1) * ch_Teki1_1_Rt1_3(a) + (1.5 + 0.1) * ch_Teki1_1_Rt1_4(a) + (1.5 + 0.1) * ch_Teki1_1_Rt1_5(a)), 80, 20)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        ' The flame starts 46 px into the 50x50 body drawn next, and it widens 7
                        ' px per count step.
                        g.DrawImage(PicSt2_Sfs2_0_Op1_0_Bkf00.Image, ch_Teki1_1_Px(a) - 10 + 46, ch_Teki1_1_Py(a) - 10 + 7, 7 * ch_Teki1_1_BkfCnt1_1(a), 36)
                        g.Dispose()
                        g = Graphics.FromImage(CanvasWork)
                        g.DrawImage(PicSt2_Sfs2_0_Op1_0.Image, ch_Teki1_1_Px(a) - 10, ch_Teki1_1_Py(a) - 10, 50, 50)
                        g.Dispose()
                    End If

                    ' The last slot is drawn by DisplayTeki1_1_Fbs56_No2, which receives the same
                    ' bitmap and index after both helpers have run for it. If an earlier range
                    ' also covers this index, both draw it.
                    If a = ch_Teki1_1_MAX Then
                        Teki1_1_Kaihei2_8(a)
                        RoboFoot1_1_KakuDo2(a)
                        DisplayTeki1_1_Fbs56_No2(CanvasWork, a)
                    End If

                End If  '.ch_Teki1_1_BonBon(a) = 0

                'ザコ敵の爆発終了と消滅処理　（ch_Teki1_1_BonBon(a) > 0）
                If ch_Teki1_1_BonBon(a) > 0 Then
                    ' Zeroing the velocity each call keeps the exploding enemy from drifting, as
                    ' long as no other code changes these values.
                    ch_Teki1_1_Dx(a) = 0
                    ch_Teki1_1_Dy(a) = 0
                    ch_Teki1_1_BonBon_Cnt(a) += 1
                    If ch_Teki1_1_BonBon_Cnt(a) >= 22 Then
                        ' The slot is parked at the fixed point (3550, 345) so that its stale
                        ' position is not left where it was destroyed.
                        ch_Teki1_1_Px(a) = 3550
                        ch_Teki1_1_Py(a) = 345
                        ' Rotation state is cleared only for slots 0–9, and only when m_Back_No is
                        ' 1 to 7. Other slots keep their angles.
                        If m_Back_No >= 1 And m_Back_No <= 7 Then
                            If a >= 0 And a <= 9 Then
                                ch_Teki1_1_Mrt1_1(a) = 0
                                ch_Teki1_1_Mr1_1(a) = 0
                            End If

                        End If
                        ' The counter is left at the value of ch_Teki1_1_Bkf1_1_Hn1_1_MAX rather
                        ' than at 0.
                        ch_Teki1_1_BonBon_Cnt(a) = ch_Teki1_1_Bkf1_1_Hn1_1_MAX
                        ch_Teki1_1_BonBon(a) = 0
                        ' Clearing Active makes the outer check skip this slot on later calls
                        ' until something sets it back to 1.
                        ch_Teki1_1_Active(a) = 0
                        ' Exactly one of three score fields gets the points, chosen by m_Jiki_No
                        ' 1, 2 or 3. For any other value no score is added, but the kill count
                        ' below still rises.
                        If m_Jiki_No = 1 Then
                            ' Points = (32 + 2 * (2 + a)) * m_Jiki_No * m_Back_No. For example,
                            ' a=5, m_Jiki_No=1 and m_Back_No=3 give (32 + 14) * 1 * 3 = 138.
                            ' Higher slots, m_Jiki_No values and m_Back_No values all give more.
                            m_Score_p1 += (32 + 2 * (2 + a)) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 2 Then
                            m_Score_p2 += (32 + 2 * (2 + a)) * m_Jiki_No * m_Back_No
                        End If
                        If m_Jiki_No = 3 Then
                            m_Score_p3 += (32 + 2 * (2 + a)) * m_Jiki_No * m_Back_No
                        End If
                        ' Counted once per finished explosion, whatever the score branch did.
                        m_Gekituisuu += 1
                    End If

                End If
            End If

        Next a

    End Sub

End Class
