' Draws the game-over sequence and the remaining-lives readout onto a bitmap the caller passes in.
' Fields shared across the partial Form1 class drive all of it. DisplayGameOver1_1_1 runs only
' while ch_Jiki1_1_Active is 2 or more. Each call advances ch_GameOver_Scnt, shows shaking GAME
' OVER text for counts 1 to 40, then hands a per-ship picture to DisplayGameOverCG_Ptn1_1_1, which
' zooms it in, holds it and zooms it out over counts 41 to 180. Past 180 that method ends the
' sequence and refills m_Jiki_Suu, while DrawJikiSuu1_1_1 shows lives as icons for 1 to 6 or,
' through Draw_Ptn_JikiSuu1_1_1, as a number for 7 to 50000.
Option Strict On
Option Explicit On
Imports System.Media
Imports System.Math
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws Img scaled about the point (640, 360) according to ch_GameOver_Scnt, and draws nothing
    ''' for counts of 40 and below. DisplayGameOver1_1_1 calls it after it has already advanced the
    ''' counter, so the count seen here is the current one.
    ''' </summary>
    Public Sub DisplayGameOverCG_Ptn1_1_1(ByVal CanvasWork As Bitmap, ByVal Img As Image)

        'キャラ演出（ゲームオーバー）を描画するﾌﾟﾛｼｰｼﾞｬ（ １－１－１）

        'ｶｳﾝﾄ数の範囲指定１（[41]～「70」)
        '41

        If ch_GameOver_Scnt >= 41 And ch_GameOver_Scnt <= 70 Then
            ' Zoom-in phase: with k = count − 41 the box is (640 − 6.65k, 360 − 3.3k, 13.3k,
            ' 6.6k), so it stays centred on (640, 360) while it grows. At count 41 it has zero
            ' size; at count 70 (k = 29) CInt gives about (447, 264, 386, 191), just under the 400
            ' × 200 hold size.
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)
            '画像を描画する
            canvas.DrawImage(Img, CInt(640 - 6.65 * (ch_GameOver_Scnt - 41)), _
                                  CInt(360 - 3.3 * (ch_GameOver_Scnt - 41)), _
                                  CInt(13.3 * (ch_GameOver_Scnt - 41)), _
                                  CInt(6.6 * (ch_GameOver_Scnt - 41)))
            ' Each range opens and disposes its own Graphics on CanvasWork, so nothing is held
            ' between calls.
            canvas.Dispose()


        End If

        'ｶｳﾝﾄ数の範囲指定２（[71]～「150)
        '71

        If ch_GameOver_Scnt >= 71 And ch_GameOver_Scnt <= 150 Then
            ' Hold phase for counts 71 to 150: full size 400 × 200 at (440, 260), whose centre is
            ' the same (640, 360) the zoom phases use, so the picture does not jump sideways when
            ' a phase changes.
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)
            '画像を描画する
            canvas.DrawImage(Img, 440, 260, 400, 200)
            canvas.Dispose()
        End If

        'ｶｳﾝﾄ数の範囲指定３（[151]～「180]）
        '151

        If ch_GameOver_Scnt >= 151 And ch_GameOver_Scnt <= 180 Then
            ' Zoom-out phase mirrors the zoom-in: with k = count − 151 the box shrinks toward
            ' (640, 360) from the full 400 × 200. At count 180 (k = 29) it is about (633, 356, 14,
            ' 9).
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)
            '画像を描画する
            canvas.DrawImage(Img, CInt(440 + 6.65 * (ch_GameOver_Scnt - 151)), _
                                  CInt(260 + 3.3 * (ch_GameOver_Scnt - 151)), _
                                  CInt(400 - 13.3 * (ch_GameOver_Scnt - 151)), _
                                  CInt(200 - 6.6 * (ch_GameOver_Scnt - 151)))
            canvas.Dispose()
        End If

        'ｶｳﾝﾄが「181」以上になったら抜ける。
        If ch_GameOver_Scnt >= 181 Then
            ' Once the count passes 180 the sequence ends. The counter is parked at 183 rather
            ' than reset. Setting ch_Jiki1_1_Active to 1 makes DisplayGameOver1_1_1 return at its
            ' first check from then on, so this method is not reached again. The lives count is
            ' refilled to 10.
            ch_GameOver_Scnt = 183
            ch_Jiki1_1_Active = 1
            m_Jiki_Suu = 10
            GoTo Pre_Exit
        End If
' The jump above lands on this label directly below it, so the flow is the same with or without
' it.
Pre_Exit:  '抜け先（ 「Exit Sub」では抜けない場合)
        Exit Sub
    End Sub
    ''' <summary>
    ''' Per-call driver of the game-over sequence. It does nothing unless ch_Jiki1_1_Active is 2 or
    ''' more. Otherwise it adds one to ch_GameOver_Scnt and draws whatever stage that count selects.
    ''' Starting from a counter of 0, the sequence takes 181 calls: 40 of text, 140 of the zooming
    ''' picture, and one more that ends the state.
    ''' </summary>
    Public Sub DisplayGameOver1_1_1(ByVal CanvasWork As Bitmap)

        'キャラ演出（ゲームオーバー）を描画するﾌﾟﾛｼｰｼﾞｬ（ １－１－１）

        'ゲームオーバー状態（「2」以上）でなければ抜ける。

        If ch_Jiki1_1_Active < 2 Then
            ' This early exit comes before the increment, so the counter is left untouched and the
            ' sequence is frozen outside the game-over state.
            GoTo Pre_Exit
        End If

        'ゲームオーバースキャン文字をカウントアップする。
        ch_GameOver_Scnt = ch_GameOver_Scnt + 1

        '文字の描画
        'カウント数の範囲指定１([1]～「40）

        If ch_GameOver_Scnt >= 1 And ch_GameOver_Scnt <= 40 Then

            '乱数を生成する
            Dim r As New Random()

            'フォントを指定する
            Dim fnt As Font = _
            New Font("Geneva", 32, FontStyle.Bold)

            'ブラシの色を指定する
            Dim solidBrush1 As SolidBrush = _
            New SolidBrush(Color.Yellow)

            '文字を表示する位置を指定する
            Dim point1 As Point = _
            New Point(CInt(530 + r.Next(10) - r.Next(10)), CInt(300 + r.Next(10) - r.Next(10)))

            'Graphicsの作成
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

            '文字の描画
            canvas.DrawString("GAME OVER", fnt, solidBrush1, point1)
            ' Text phase for counts 1 to 40. The base position (530, 300) is moved on each axis by
            ' r.Next(10) − r.Next(10), a value from −9 to +9, so the GAME OVER text shakes from
            ' call to call. The canvas, brush and font are made and released within each call.
            canvas.Dispose()
            solidBrush1.Dispose()
            fnt.Dispose()

        End If

        '多重ループ回避
        If m_Jiki_No = 1 Then

            '機体ごとのゲームオーバー演出キャラを表示する（ １－１－１）
            DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver00.Image)

        End If
        ' The ship number picks the picture: ships 1, 2 and 3 use PicTx1_GameOver00, 01 and 02.
        ' Any other value draws no picture. Because the end-of-sequence step sits in
        ' DisplayGameOverCG_Ptn1_1_1, the counter then keeps rising while ch_Jiki1_1_Active stays
        ' at 2 or more.
        If m_Jiki_No = 2 Then

            '機体ごとのゲームオーバー演出キャラを表示する（ １－１－１）
            DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver01.Image)

        End If

        If m_Jiki_No = 3 Then

            '機体ごとのゲームオーバー演出キャラを表示する（ １－１－１）
            DisplayGameOverCG_Ptn1_1_1(CanvasWork, PicTx1_GameOver02.Image)

        End If

' Target of the early exit at the top.
Pre_Exit:  '抜け先（ 「Exit Sub」では抜けない場合)
        Exit Sub


    End Sub
    ''' <summary>
    ''' Writes the lives count as text: "JIKI SUU : ▶ * " followed by Str(m_Jiki_Suu), in 6-point
    ''' bold Geneva at (52 + Suu600, 26). The colour follows the ship: 1 yellow, 2 orange-red, 3
    ''' cyan. Any other ship number draws nothing. Str puts a leading space before a non-negative
    ''' number, so 12 lives read "JIKI SUU : ▶ *  12" with two spaces.
    ''' </summary>
    Public Sub Draw_Ptn_JikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)

        'ジキ数を描画するプロシージャ（ １－１－１ ）

        If m_Jiki_No = 1 Then

            'フォントを指定する
            Dim fnt2 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush2 As SolidBrush = _
            New SolidBrush(Color.Yellow)
            '文字を表示する位置を指定する
            Dim point2 As Point = _
            New Point(CInt(52 + Suu600), 26)

            'Graphicsの作成
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

            '文字の表示
            canvas.DrawString("JIKI SUU : ▶ * " & _
                              Str(m_Jiki_Suu), _
                              fnt2, solidBrush2, point2)
            ' The Graphics, brush and font are released right after the single DrawString, so
            ' nothing stays open between calls.
            canvas.Dispose()
            solidBrush2.Dispose()
            fnt2.Dispose()

        End If

        ' Same layout as ship 1; only the brush colour differs.
        If m_Jiki_No = 2 Then

            'フォントを指定する
            Dim fnt2 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush2 As SolidBrush = _
            New SolidBrush(Color.OrangeRed)
            '文字を表示する位置を指定する
            Dim point2 As Point = _
            New Point(CInt(52 + Suu600), 26)

            'Graphicsの作成
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

            '文字の表示
            canvas.DrawString("JIKI SUU : ▶ * " & _
                              Str(m_Jiki_Suu), _
                              fnt2, solidBrush2, point2)
            canvas.Dispose()
            solidBrush2.Dispose()
            fnt2.Dispose()


        End If

        ' Same layout again, in cyan. The three branches test exact values, so at most one of them
        ' runs.
        If m_Jiki_No = 3 Then

            'フォントを指定する
            Dim fnt2 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush2 As SolidBrush = _
            New SolidBrush(Color.Cyan)
            '文字を表示する位置を指定する
            Dim point2 As Point = _
            New Point(CInt(52 + Suu600), 26)

            'Graphicsの作成
            Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

            '文字の表示
            canvas.DrawString("JIKI SUU : ▶ * " & _
                              Str(m_Jiki_Suu), _
                              fnt2, solidBrush2, point2)
            canvas.Dispose()
            solidBrush2.Dispose()
            fnt2.Dispose()

        End If

    End Sub
    ''' <summary>
    ''' Draws the lives readout only when three gates all pass: m_Jiki_Suu_Gage_On equals 1,
    ''' m_Back_No is in 1 to 11, and m_GameTime is above 200. Suu600 is added to every x position,
    ''' so the label, number and icons all move sideways by the same amount.
    ''' </summary>
    Public Sub DrawJikiSuu1_1_1(ByVal CanvasWork As Bitmap, ByVal Suu600 As Integer)

        'ジキ数を描画する（ １－１－１）
        'ジキ数ゲージがオン（「1」）でなけばぬける。

        If m_Jiki_Suu_Gage_On <> 1 Then
            GoTo Pre_Exit
        End If
        'バックナンバーが「1」～「11」の範囲（シリーズ１）

        If m_Back_No >= 1 And m_Back_No <= 11 Then

        Else

            ' The empty Then branch lets only back numbers 1 to 11 fall through; 0, negative
            ' values and 12 or more skip all drawing.
            GoTo Pre_Exit

        End If

        'ゲームタイムが「200」以下ならば抜ける。
        If m_GameTime <= 200 Then
            ' At exactly 200 the readout is still hidden; it first appears once m_GameTime reaches
            ' 201.
            GoTo Pre_Exit
        End If

        '残り機数が「7」～「50000」ならば数字で表示する。
        If m_Jiki_Suu >= 7 And m_Jiki_Suu <= 50000 Then

            ' From 7 lives up, the count is shown as a number instead of icons. Above 50000, or
            ' below 0, nothing is drawn at all, not even the label.
            Draw_Ptn_JikiSuu1_1_1(CanvasWork, Suu600)
        End If

        ' For 1 to 6 lives, one 16 × 16 icon is drawn per life, left to right at x = 100, 120, 140
        ' and so on, plus Suu600, with y = 22. So 6 lives take the slots from 100 to 200 + Suu600.
        ' The source cell starts 16 × (m_Jiki_No − 1) pixels across PicJikiSuu123; for example,
        ' ship 2 reads pixels 16 to 31, so the icon matches the current ship.
        If m_Jiki_Suu = 6 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(120 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(140 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(160 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(180 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(200 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.Dispose()
        End If

        ' Five lives use the same slots as six, minus the last one at 200.
        If m_Jiki_Suu = 5 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(120 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(140 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(160 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(180 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)

            can.Dispose()
        End If

        ' Four icons, ending at x 160 + Suu600.
        If m_Jiki_Suu = 4 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(120 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(140 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(160 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)

            can.Dispose()
        End If

        ' Three icons, ending at x 140 + Suu600.
        If m_Jiki_Suu = 3 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(120 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(140 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)

            can.Dispose()
        End If

        ' Two icons, at x 100 and 120 plus Suu600.
        If m_Jiki_Suu = 2 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(120 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.Dispose()
        End If

        ' A single life shows one icon at 100 + Suu600. At 0 lives no icon is drawn, but the label
        ' below still is.
        If m_Jiki_Suu = 1 Then

            Dim can As System.Drawing.Graphics

            can = System.Drawing.Graphics.FromImage(CanvasWork)
            '機体１がなくなったら表示するアイコン
            can.DrawImage(PicJikiSuu123.Image, _
                                    New Rectangle( _
                                    New Point(100 + Suu600, 22), New Size(16, 16)), _
                                    New Rectangle( _
                                    New Point(16 * (m_Jiki_No - 1), 0), New Size(16, 16)), _
                                    GraphicsUnit.Pixel)
            can.Dispose()
        End If

        '多重ループはさむ
        If m_Jiki_No = 1 Then

            'フォントを指定する
            Dim fnt3 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush3 As SolidBrush = _
            New SolidBrush(Color.Yellow)
            '文字を表示する位置を指定する
            Dim point3 As Point = _
            New Point(CInt(52 + Suu600), 26)

            ' The label "JIKI SUU : " sits at (52 + Suu600, 26), left of the first icon at x 100.
            ' It is drawn only for 0 to 6 lives, because from 7 up Draw_Ptn_JikiSuu1_1_1 already
            ' writes its own longer label at the same spot.
            If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then

                'Graphicsの作成
                Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

                '文字の表示
                canvas.DrawString("JIKI SUU : ", _
                                  fnt3, solidBrush3, point3)
                canvas.Dispose()


            End If
            ' The font and brush are made even when the label is skipped, so they are released
            ' after the range check, not inside it.
            solidBrush3.Dispose()
            fnt3.Dispose()

        End If

        ' The colours match Draw_Ptn_JikiSuu1_1_1 for the same ship, so the label keeps one colour
        ' whether lives show as icons or as a number.
        If m_Jiki_No = 2 Then
            'フォントを指定する
            Dim fnt3 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush3 As SolidBrush = _
            New SolidBrush(Color.OrangeRed)
            '文字を表示する位置を指定する
            Dim point3 As Point = _
            New Point(CInt(52 + Suu600), 26)

            If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then

                'Graphicsの作成
                Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

                '文字の表示
                canvas.DrawString("JIKI SUU : ", _
                                  fnt3, solidBrush3, point3)
                canvas.Dispose()


            End If
            solidBrush3.Dispose()
            fnt3.Dispose()


        End If

        ' Ship 3 uses cyan, as in the numeric readout. Ship numbers outside 1 to 3 get no label
        ' here.
        If m_Jiki_No = 3 Then
            'フォントを指定する
            Dim fnt3 As Font = _
            New Font("Geneva", 6, FontStyle.Bold)
            'ブラシの色を指定する
            Dim solidBrush3 As SolidBrush = _
            New SolidBrush(Color.Cyan)
            '文字を表示する位置を指定する
            Dim point3 As Point = _
            New Point(CInt(52 + Suu600), 26)

            If m_Jiki_Suu >= 0 And m_Jiki_Suu <= 6 Then

                'Graphicsの作成
                Dim canvas As Graphics = Graphics.FromImage(CanvasWork)

                '文字の表示
                canvas.DrawString("JIKI SUU : ", _
                                  fnt3, solidBrush3, point3)
                canvas.Dispose()


            End If
            solidBrush3.Dispose()
            fnt3.Dispose()


        End If

' All three gates jump here and skip every draw.
Pre_Exit:  '抜け道（多重ﾙｰﾌﾟ回避）

        Exit Sub

    End Sub

End Class
