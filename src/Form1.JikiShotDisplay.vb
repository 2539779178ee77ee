' Draws the player's shots onto the bitmap passed in and tests each active shot against every
' enemy. For each active shot slot, m_Jiki_No (1 to 3) picks the sprite family and m_Back_No (1 to
' 7) picks one of its seven variants. A one-time charge image is drawn beside the player, then the
' shot is drawn rotated by its direction and checked against each enemy whose bit it still holds.
' A hit draws an explosion, frees the slot and clears that shot-to-enemy bit; this method only
' clears those bits and never sets one. A second routine resets the bit-shot arrays, which are
' indexed by enemy, shot and bit. Option Strict Off lets the Double angle pass where RotateAt
' expects a Single.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form

    '************************************************************
    '自機弾描画処理(main)
    '******************************
    Sub DisplayJiki1_1_1_Shot1_1_1(ByVal CanvasWork As Bitmap)
        '
        Dim tamaNo As Integer
        ' Each active shot creates its own Graph and disposes of it at the end of its hit test, so
        ' no Graphics outlives one shot; the charge image uses a separate Using block.
        Dim Graph As Graphics
        '
        If m_GameTime < -201 Then Exit Sub
        '弾連発(0)
        tamaNo = 0
        ' Reaching this point needs m_GameTime of at least -201. Each slot from 0 to
        ' ch_Jiki1_1_Shot1_1_MAX is visited once, and because the test is at the bottom, slot 0 is
        ' read even if the maximum is below zero.
        Do
            '初期設定
            If ch_Jiki1_1_Shot1_1_Active(tamaNo) = 1 Then
                '自機(1)
                If m_Jiki_No = 1 Then
                    '構え
                    If ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 1 Then
                        ' The charge image is drawn, and Stf cleared, only while
                        ' ch_Jiki1_1_Shot1_1_No is between 0 and 11. Outside that range Stf stays
                        ' 1 and the step is tried again on the next frame. The image is placed
                        ' relative to the player position ch_Jiki1_1_Px/Py, not the shot's own
                        ' position.
                        If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                            Using StfGraph As Graphics = Graphics.FromImage(CanvasWork)
                            ' Only the image matching m_Back_No is drawn. For a value outside 1 to
                            ' 7 nothing appears, but Stf is still cleared below, so the charge
                            ' image is skipped for good.
                            If m_Back_No = 1 Then StfGraph.DrawImage(PicJiki01_Shot1_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 2 Then StfGraph.DrawImage(PicJiki01_Shot1_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 3 Then StfGraph.DrawImage(PicJiki01_Shot1_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 4 Then StfGraph.DrawImage(PicJiki01_Shot1_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 5 Then StfGraph.DrawImage(PicJiki01_Shot1_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 6 Then StfGraph.DrawImage(PicJiki01_Shot1_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 7 Then StfGraph.DrawImage(PicJiki01_Shot1_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            End Using
                            '本弾
                            ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 0
                        End If
                    End If
                    ' tamaNo stays within 0..ch_Jiki1_1_Shot1_1_MAX, so this body runs on every
                    ' frame the shot is active. It does not depend on the charge step above.
                    If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                        ' Dr is in radians and is turned into degrees for RotateAt; for example Dr
                        ' = π/6 gives 30. The pivot is the shot's own (Px, Py), which is also the
                        ' centre of the sprite rectangle, so the sprite turns in place instead of
                        ' moving around the canvas origin.
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        mat.RotateAt(ch_Jiki1_1_Shot1_1_Dr(tamaNo) * 180 / Math.PI, New PointF(ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo)))
                        ' The rotation applies to everything drawn through Graph until it is
                        ' disposed, the explosion sprites included.
                        Graph = Graphics.FromImage(CanvasWork)
                        Graph.Transform = mat
                        ' Each branch copies the 40×30 top-left region of the image into a 40×30
                        ' rectangle centred on the shot, using offsets of half the size. For
                        ' example, Px=100 and Py=200 give a rectangle from (80,185) to (120,215)
                        ' before rotation.
                        If m_Back_No = 1 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 2 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 3 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 4 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 5 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 7 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki01_Shot1_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        '敵との当たり判定
                        Dim tekiNo As Integer
                        ' The hit test runs for any m_Back_No, even one for which no sprite was
                        ' drawn above.
                        tekiNo = 0
                        ' Every enemy slot from 0 to ch_Teki1_1_MAX is tested against this one
                        ' shot.
                        Do
                            '敵のビットが有効なら
                            If ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 1 Then
                                ' A set bit at Stb(tamaNo, tekiNo) is what allows this shot to hit
                                ' this enemy. Enemies whose Px is below -120, or whose BonBon is
                                ' not 0, are passed over even when the bit is set.
                                If ch_Teki1_1_Px(tekiNo) >= -120 And ch_Teki1_1_BonBon(tekiNo) = 0 Then
                                    ' The horizontal test treats the shot as spanning Px to Px+50
                                    ' and the enemy as Px to Px+30. With shot Px=100, an enemy at
                                    ' 130 overlaps (150≥130 and 100≤160), but one at 160 does not
                                    ' (150<160).
                                    If ch_Jiki1_1_Shot1_1_Px(tamaNo) + 50 >= ch_Teki1_1_Px(tekiNo) And ch_Jiki1_1_Shot1_1_Px(tamaNo) <= ch_Teki1_1_Px(tekiNo) + 30 Then
                                        ' The vertical spans are Py to Py+30 for both. With shot
                                        ' Py=200, an enemy at 220 passes (230≥220 and 200≤250).
                                        ' Both tests use unrotated positions, so Dr has no effect
                                        ' on the hit box.
                                        If ch_Jiki1_1_Shot1_1_Py(tamaNo) + 30 >= ch_Teki1_1_Py(tekiNo) And ch_Jiki1_1_Shot1_1_Py(tamaNo) <= ch_Teki1_1_Py(tekiNo) + 30 Then
                                            '爆発描画()
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 15, 38, 30)
                                            ' Together with the draw above, four 38×30 explosion
                                            ' copies are stacked in two columns, at Px and at
                                            ' Px-10, with tops at Py-30, Py, Py-45 and Py+15. All
                                            ' of them are drawn under the shot's rotation.
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 15, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 30, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 30, 38, 30)
                                            '使用終了です(弾は使用不能)
                                            ch_Jiki1_1_Shot1_1_Active(tamaNo) = 0
                                            'ビットをクリアー
                                            ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 0
                                        End If
                                    End If
                                End If
                            End If
                            ' After a hit, only the shot slot and this one bit are cleared, and
                            ' the enemy's own arrays are left untouched. The loop does not stop at
                            ' a hit, so the same shot can still strike further enemies on the same
                            ' frame.
                            tekiNo = tekiNo + 1
                        Loop Until tekiNo > ch_Teki1_1_MAX
                        ' Graph and mat are released for each shot. The next active slot builds
                        ' new ones from its own angle and position.
                        Graph.Dispose()
                        mat.Dispose()
                    End If
                End If
                '自機(2)
                If m_Jiki_No = 2 Then
                    '構え
                    If ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 1 Then
                        ' This is the same charge step as ship 1, but with the PicJiki02 image
                        ' set. Position, size and the 0-to-11 gate are unchanged, and it is still
                        ' anchored to ch_Jiki1_1_Px/Py.
                        If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                            Using StfGraph As Graphics = Graphics.FromImage(CanvasWork)
                            ' As with ship 1, an m_Back_No outside 1 to 7 draws nothing here, yet
                            ' Stf is still cleared.
                            If m_Back_No = 1 Then StfGraph.DrawImage(PicJiki02_Shot2_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 2 Then StfGraph.DrawImage(PicJiki02_Shot2_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 3 Then StfGraph.DrawImage(PicJiki02_Shot2_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 4 Then StfGraph.DrawImage(PicJiki02_Shot2_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 5 Then StfGraph.DrawImage(PicJiki02_Shot2_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 6 Then StfGraph.DrawImage(PicJiki02_Shot2_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 7 Then StfGraph.DrawImage(PicJiki02_Shot2_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            End Using
                            '本弾
                            ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 0
                        End If
                    End If
                    ' Rotation, sprite placement, hit box and explosion match ship 1 exactly; only
                    ' the PicJiki02 sprites differ. Any change to the hit rules has to be made in
                    ' all three ship blocks to keep them consistent.
                    If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        ' Same radians-to-degrees rotation about the shot centre as ship 1.
                        mat.RotateAt(ch_Jiki1_1_Shot1_1_Dr(tamaNo) * 180 / Math.PI, New PointF(ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo)))
                        Graph = Graphics.FromImage(CanvasWork)
                        Graph.Transform = mat
                        If m_Back_No = 1 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                ' Same 40×30 source region, centred on (Px, Py) by the -20 and -15
                                ' offsets.
                                Graph.DrawImage(PicJiki02_Shot2_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 2 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 3 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 4 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 5 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 7 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki02_Shot2_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        '敵との当たり判定
                        Dim tekiNo As Integer
                        ' This hit test reads the same shared shot arrays as ship 1; the ship
                        ' number only changes which sprites are drawn.
                        tekiNo = 0
                        Do
                            '敵のビットが有効なら
                            If ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 1 Then
                                ' Same enemy filter as ship 1: the bit must be set, Px must be at
                                ' least -120 and BonBon must be 0.
                                If ch_Teki1_1_Px(tekiNo) >= -120 And ch_Teki1_1_BonBon(tekiNo) = 0 Then
                                    ' Same overlap rule as ship 1: shot width 50 and height 30
                                    ' against an enemy box of 30 by 30.
                                    If ch_Jiki1_1_Shot1_1_Px(tamaNo) + 50 >= ch_Teki1_1_Px(tekiNo) And ch_Jiki1_1_Shot1_1_Px(tamaNo) <= ch_Teki1_1_Px(tekiNo) + 30 Then
                                        If ch_Jiki1_1_Shot1_1_Py(tamaNo) + 30 >= ch_Teki1_1_Py(tekiNo) And ch_Jiki1_1_Shot1_1_Py(tamaNo) <= ch_Teki1_1_Py(tekiNo) + 30 Then
                                            '爆発描画()
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 15, 38, 30)
                                            ' Same four-sprite explosion layout as ship 1, drawn
                                            ' under the rotation.
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 15, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 30, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 30, 38, 30)
                                            '使用終了です(弾は使用不能)
                                            ch_Jiki1_1_Shot1_1_Active(tamaNo) = 0
                                            'ビットをクリアー
                                            ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 0
                                        End If
                                    End If
                                End If
                            End If
                            ' As with ship 1, a hit does not end the enemy loop, so one shot can
                            ' clear several bits in one frame.
                            tekiNo = tekiNo + 1
                        Loop Until tekiNo > ch_Teki1_1_MAX
                        ' Graph and mat are released before the next slot.
                        Graph.Dispose()
                        mat.Dispose()
                    End If
                End If
                '自機(3)
                If m_Jiki_No = 3 Then
                    '構え
                    If ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 1 Then
                        ' This charge step uses the PicJiki03 set with the same gate and placement
                        ' as the other two ships.
                        If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
                            Using StfGraph As Graphics = Graphics.FromImage(CanvasWork)
                            ' An m_Back_No outside 1 to 7 draws nothing but still clears Stf.
                            If m_Back_No = 1 Then StfGraph.DrawImage(PicJiki03_Shot3_1_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 2 Then StfGraph.DrawImage(PicJiki03_Shot3_2_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 3 Then StfGraph.DrawImage(PicJiki03_Shot3_3_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 4 Then StfGraph.DrawImage(PicJiki03_Shot3_4_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 5 Then StfGraph.DrawImage(PicJiki03_Shot3_5_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 6 Then StfGraph.DrawImage(PicJiki03_Shot3_6_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            If m_Back_No = 7 Then StfGraph.DrawImage(PicJiki03_Shot3_7_Stf00.Image, ch_Jiki1_1_Px + 120, ch_Jiki1_1_Py + 2, 48, ch_Teki1_1_MAX)
                            End Using
                            '本弾
                            ch_Jiki1_1_Shot1_1_Stf(tamaNo) = 0
                        End If
                    End If
                    ' The main draw and hit test for ship 3 repeat the ship 1 logic with PicJiki03
                    ' sprites. Because the m_Jiki_No checks are separate Ifs, a value other than
                    ' 1, 2 or 3 leaves active shots undrawn and never tested.
                    If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                        Dim mat As New System.Drawing.Drawing2D.Matrix()
                        ' Same rotation about the shot centre.
                        mat.RotateAt(ch_Jiki1_1_Shot1_1_Dr(tamaNo) * 180 / Math.PI, New PointF(ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo)))
                        Graph = Graphics.FromImage(CanvasWork)
                        Graph.Transform = mat
                        If m_Back_No = 1 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                ' Same centred 40×30 placement.
                                Graph.DrawImage(PicJiki03_Shot3_1.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 2 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_2.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 3 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_3.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 4 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_4.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 5 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_5.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 6 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_6.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        If m_Back_No = 7 Then
                            If tamaNo >= 0 And tamaNo <= ch_Jiki1_1_Shot1_1_MAX Then
                                Graph.DrawImage(PicJiki03_Shot3_7.Image, New Rectangle(New Point(ch_Jiki1_1_Shot1_1_Px(tamaNo) - 20, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15), New Size(40, 30)), New Rectangle(New Point(0, 0), New Size(40, 30)), GraphicsUnit.Pixel)
                            End If
                        End If
                        '敵との当たり判定
                        Dim tekiNo As Integer
                        ' Every enemy slot is tested against this shot, as in the other ship
                        ' blocks.
                        tekiNo = 0
                        Do
                            '敵のビットが有効なら
                            If ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 1 Then
                                ' Same enemy filter on the bit, the -120 Px limit and BonBon.
                                If ch_Teki1_1_Px(tekiNo) >= -120 And ch_Teki1_1_BonBon(tekiNo) = 0 Then
                                    ' Same horizontal span, 50 wide for the shot and 30 for the
                                    ' enemy.
                                    If ch_Jiki1_1_Shot1_1_Px(tamaNo) + 50 >= ch_Teki1_1_Px(tekiNo) And ch_Jiki1_1_Shot1_1_Px(tamaNo) <= ch_Teki1_1_Px(tekiNo) + 30 Then
                                        ' Same vertical span of 30 for both.
                                        If ch_Jiki1_1_Shot1_1_Py(tamaNo) + 30 >= ch_Teki1_1_Py(tekiNo) And ch_Jiki1_1_Shot1_1_Py(tamaNo) <= ch_Teki1_1_Py(tekiNo) + 30 Then
                                            '爆発描画()
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 15, 38, 30)
                                            ' Same four explosion copies, in the two columns at Px
                                            ' and Px-10.
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo), ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 15, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 - 30, 38, 30)
                                            Graph.DrawImage(PicMyshot1ygy.Image, ch_Jiki1_1_Shot1_1_Px(tamaNo) - 10, ch_Jiki1_1_Shot1_1_Py(tamaNo) - 15 + 30, 38, 30)
                                            '使用終了です(弾は使用不能)
                                            ch_Jiki1_1_Shot1_1_Active(tamaNo) = 0
                                            'ビットをクリアー
                                            ch_Jiki1_1_Shot1_1_Stb(tamaNo, tekiNo) = 0
                                        End If
                                    End If
                                End If
                            End If
                            ' The enemy loop continues after a hit here as well.
                            tekiNo = tekiNo + 1
                        Loop Until tekiNo > ch_Teki1_1_MAX
                        ' Graph and mat are released before the next slot.
                        Graph.Dispose()
                        mat.Dispose()
                    End If
                End If

            End If
            ' A slot set inactive this frame is skipped by the Active check on later frames until
            ' it is set to 1 again.
            tamaNo = tamaNo + 1
        Loop Until tamaNo > ch_Jiki1_1_Shot1_1_MAX
    End Sub
    '************************************************************
    'サブルーチン、InitJiki1_1_Stb1_1_Shot1_1(ビット弾初期化)
    '******************************
    Sub InitJiki1_1_Stb1_1_Shot1_1()
        ' Resets every entry of the six ch_Jiki1_1_Stb1_1_Shot1_1 arrays. The index order is
        ' (enemy, shot, bit), whereas the drawing method uses Stb(shot, enemy) and reads none of
        ' these arrays.
        Dim tekiNo As Integer
        Dim tamaNo As Integer
        Dim bitNo As Integer
        ' Every level runs from 0 up to its own maximum inclusive, so each array must be sized to
        ' at least those maxima plus one in every dimension.
        tekiNo = 0
        Do
            tamaNo = 0
            Do
                bitNo = 0
                Do
                    ' Both coordinates are set to large negative values, placing each entry well
                    ' outside the canvas area.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Px(tekiNo, tamaNo, bitNo) = -2550
                    ch_Jiki1_1_Stb1_1_Shot1_1_Py(tekiNo, tamaNo, bitNo) = -3550
                    ' A zero velocity keeps a reset entry from moving even if something steps it.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dx(tekiNo, tamaNo, bitNo) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Dy(tekiNo, tamaNo, bitNo) = 0
                    ' Active 0 marks the entry as free; Sxyct is zeroed along with it.
                    ch_Jiki1_1_Stb1_1_Shot1_1_Active(tekiNo, tamaNo, bitNo) = 0
                    ch_Jiki1_1_Stb1_1_Shot1_1_Sxyct(tekiNo, tamaNo, bitNo) = 0
                    ' The bit index is the innermost loop. For example, maxima of 10, 5 and 3 for
                    ' enemy, shot and bit reset 11×6×4 = 264 entries.
                    bitNo = bitNo + 1
                Loop Until bitNo > ch_Jiki1_1_Stb1_1_Shot1_1_MAX
              ' The bit counter restarts at 0 for each shot slot.
              tamaNo = tamaNo + 1
            Loop Until tamaNo > ch_Jiki1_1_Shot1_1_MAX
          ' The shot counter restarts at 0 for each enemy. Each Do level tests at the bottom, so
          ' index 0 of every dimension is written at least once.
          tekiNo = tekiNo + 1
        Loop Until tekiNo > ch_Teki1_1_MAX
    End Sub

End Class
