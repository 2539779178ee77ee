' Runs two ring-shaped volleys of boss bullets and draws a third pool whose positions are filled
' elsewhere. Each pool is a set of parallel 2-D arrays indexed by enemy row (ky, 0 to
' ch_Teki1_1_MAX) and bullet slot (kx), plus a per-row frame counter. The Init routines park every
' slot and clear all records. Each frame a Set routine advances the boss row's counter and, on
' fixed counts, calls Put to launch groups of eighteen bullets spread at 20-degree steps. Move
' then advances active bullets, retires those past the screen margin and flags a hit on the
' player, and Draw paints the boss row's active bullets rotated to their heading. Set, Put's spawn
' position and Draw act only while m_Back_No is 1 through 7; Init and Move ignore it.
Option Strict Off
Option Explicit On
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'これより、ボスキャラクターを定義します------------------------------------------------

    '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)

    '直進のみ(一瞬消える)：FbsV18_108_En_Val4_0_0(3列)(4球)

    'マジック：FbsV18_108_En_Val4_0_0(3列)(4球)

	
	'これより、ボスキャラクターの描写と移動を管理します-----------------------------------
	
	
	Public Sub DrawTeki1_1_V18_108_En_Val3_0_0(ByVal CanvasWork As Bitmap)
        ' Reads the non-MJ Val3 arrays, which none of the routines here fill, and draws only row
        ' ky = ch_Teki1_1_MAX; bullets in lower rows are never painted by this routine even when
        ' active.
        Dim kx As Integer
        Dim ky As Integer
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix
		
		'=========================================================
		'ボスキャラクターをスクリーン上に描きます
		'=========================================================
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            'ステージ２！
            '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
            For ky = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For kx = 0 To ch_Teki1_1_V18_108_En_Val3_0_0_MAX
                    If ch_Teki1_1_V18_108_En_Val3_0_0_active(ky, kx) = 1 Then
                        ' A new matrix and a new Graphics on the canvas are made for each bullet
                        ' and disposed at the end of the iteration, so one bullet's rotation never
                        ' carries over to the next.
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        'キャラクターの座標を中心に25度回転する。
                        '(135度の方向を0度として計算)
                        myMatrix.RotateAt(CInt(135 + ch_Teki1_1_V18_108_En_Val3_0_0_dr(ky, kx) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_V18_108_En_Val3_0_0_x(ky, kx)), CInt(ch_Teki1_1_V18_108_En_Val3_0_0_y(ky, kx))))
                        '回転用座標を割り当てる
                        g = Graphics.FromImage(CanvasWork)
                        ' The rotation pivots on the bullet's rounded centre by 135 degrees plus
                        ' the heading converted from radians and rounded by CInt; a heading of dr
                        ' = π is drawn turned by 135 + 180 = 315 degrees. The 46-by-26 sprite is
                        ' then placed 23 left and 13 up of the centre, so its middle sits on the
                        ' pivot and it spins in place.
                        g.Transform = myMatrix
                        '=========================================================
                        '中心座標から中心点を割り出す。
                        'V18_108_En_Val3_0_0.png　46×26  　c(23, 13)
                        Call g.DrawImage(PicSt2_Fbs2_12_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_Val3_0_0_x(ky, kx) - 23), CInt(ch_Teki1_1_V18_108_En_Val3_0_0_y(ky, kx) - 13)), New Size(46, 26)), New Rectangle(New Point(0, 0), New Size(46, 26)), GraphicsUnit.Pixel)
                        ' Disposing both objects here is needed because a fresh pair is created
                        ' for every active bullet on every frame.
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next kx
            Next ky
        End If

    End Sub
	
	''' <summary>
	''' Resets every row and slot of the MJ Val3 pool: each bullet is parked at (3830, 360) with
	''' zero speed and heading, all auxiliary records are zeroed and active is cleared, so Put will
	''' accept any slot afterwards.
	''' </summary>
	Public Sub InitTeki1_1_MJ_V18_108_En_Val3_0_0()
        Dim kx As Integer
        Dim ky As Integer
		
		'共通の初期化============================================================================
        For ky = 0 To ch_Teki1_1_MAX
            For kx = 0 To ch_Teki1_1_MJ_V18_108_En_Val3_0_0_MAX
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) = 3830
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) = 360
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dx(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dy(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_drt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_acnt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_stf(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon_cnt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(ky, kx) = 0
            Next kx
            ' The counter is indexed only by row, so it is cleared once per row outside the slot
            ' loop; starting from 0, the next Set reaches its first launch count of 10 after ten
            ' calls.
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(ky) = 0
        Next ky
		
	End Sub
	
	''' <summary>
	''' Launches one bullet at row Kazu0, slot Kazu1, but only if that slot is inactive, so a call
	''' for a bullet still in flight changes nothing. The spawn position is written only for the
	''' boss row while m_Back_No is 1 to 7; in any other case the slot keeps the position it last
	''' held, such as the parked (3830, 360) from Init or (3830, 355) from Move.
	''' </summary>
	Public Sub PutTeki1_1_MJ_V18_108_En_Val3_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '未使用で有効なものを出現する
        If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(Kazu0, Kazu1) = 0 Then
            'ステージ２！
            '最初にフレーム数をセット===================================================
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants add up to +54, so x = Px + 54 + 476·cos(π + 0.3·Rtk1_2°),
                    ' which equals Px + 54 − 476·cos(0.3·Rtk1_2°); with Rtk1_2 = 0 the bullet
                    ' appears at Px − 422. Every bullet launched on the same frame gets the same
                    ' point, and the point moves as Rtk1_2 changes.
                    ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 + 227 - 18 - 59 - 405 + 476 + 476 * Math.Cos(Math.PI + 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ' The constants add up to +218, so y = Py + 218 − 3·Rt1_2 − 3·Rt1_3 −
                    ' 476·sin(0.3·Rtk1_2°). It uses the same angle as x, so the spawn point lies
                    ' on a circle of radius 476 whose centre shifts up by three pixels per unit of
                    ' Rt1_2 and Rt1_3.
                    ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 152 + 65 - 10 + 65 - 3 * ch_Teki1_1_Rt1_2(Kazu0) - 3 * ch_Teki1_1_Rt1_3(Kazu0) + 60 + 476 * Math.Sin(Math.PI + 0.3 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            '誘導弾と雑魚を初期化、出現させる
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                'ディスタンスを割り当てる
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dx(Kazu0, Kazu1) = 16
                ' Move multiplies these two values by the cosine and sine of the heading, so each
                ' bullet travels 16 pixels per call along its heading. A slot outside 0 to 107
                ' would keep its previous speed.
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Each block of eighteen slots gets headings 0°, 20°, … 340° counted from the block's
            ' first slot, plus π, so every block forms a full ring. For example, Kazu1 = 20 in the
            ' block starting at 18 gives 20·2 = 40°, i.e. 40π/180 + π ≈ 3.84 rad, pointing left
            ' and up on screen. The first slot of any block points straight left.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            End If
            ' The sixth and last block ends at slot 107, whose heading is 340° + 180° = 520°, the
            ' same direction as 160°.
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            End If
            '--------ロジックレコードをゼロに初期化
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_drt(Kazu0, Kazu1) = 0
            '--------アキュムレイトレコードをゼロに初期化
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_acnt(Kazu0, Kazu1) = 0
            '--------スタックレコードを初期化
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_stf(Kazu0, Kazu1) = 1
            '--------ボンボンレコードを初期化
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon(Kazu0, Kazu1) = 0
            '--------ボンボンカウントレコードを初期化
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            '--------アクティブレコードをオンに設定
            ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(Kazu0, Kazu1) = 1
        End If
		
	End Sub
	
	''' <summary>
	''' Per-frame volley timer for row Kazu0, active only for the boss row while m_Back_No is 1 to
	''' 7. The counter rises by one per call. On counts 10, 15, 30, 35, 50 and 55 it launches one
	''' block of eighteen slots, six rings in three close pairs, and it wraps to 0 once it reaches
	''' 200, so the pattern repeats every 200 calls.
	''' </summary>
	Public Sub SetTeki1_1_MJ_V18_108_En_Val3_0_0(ByVal Kazu0 As Integer)
        Dim Kazu1 As Integer
		
        ' Outside stages 1 to 7 the counter is neither advanced nor reset, so the volley timing
        ' pauses and resumes where it stopped.
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            '========================================================================================
            'ここから自動発射設定============================================================================
            'キャラクター：ボス＝ステージ２にて使用する！
            '========================================================================================
			
            '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
            If Kazu0 = ch_Teki1_1_MAX Then
                'フレームレコードに１を加算
                ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) += 1
                ' Each ring fires only on the exact count. Put skips any slot of the block still
                ' flying from the previous cycle, so such a bullet is not relaunched on that pass.
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 10 Then
                    For Kazu1 = 0 To 17
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 15 Then
                    For Kazu1 = 18 To 35
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 30 Then
                    For Kazu1 = 36 To 53
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 35 Then
                    For Kazu1 = 54 To 71
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 50 Then
                    For Kazu1 = 72 To 89
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 55 Then
                    For Kazu1 = 90 To 107
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_MJ_V18_108_En_Val3_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                ' Both branches reset the counter at 200, so the cycle length is the same
                ' whichever branch is taken.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) >= 200 Then
                        'フレームレコードをゼロに初期化
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 0
                    End If
                Else
                    If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) >= 200 Then
                        'フレームレコードをゼロに初期化
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If
        End If
		
	End Sub
	
	''' <summary>
	''' Moves every active MJ Val3 bullet in all rows, whatever the stage. Each step advances the
	''' bullet, retires it once it passes the screen margin, then runs the player hit test on the
	''' same bullet within that call.
	''' </summary>
	Public Sub MoveTeki1_1_MJ_V18_108_En_Val3_0_0()
        Dim kx As Integer
        Dim ky As Integer
		
		'キャラクターを移動させます
        For ky = 0 To ch_Teki1_1_MAX
            For kx = 0 To ch_Teki1_1_MJ_V18_108_En_Val3_0_0_MAX
                '使用中なら
                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(ky, kx) = 1 Then
                    '新しいキャラクターの座標をセットする
                    ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) = ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) + ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dx(ky, kx) * Math.Cos(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(ky, kx))
                    ' Screen y grows downward, so a heading between π and 2π has a negative sine
                    ' and the bullet rises. A heading of exactly π moves it 16 pixels straight
                    ' left per call with no vertical change.
                    ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) = ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) + ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dy(ky, kx) * Math.Sin(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(ky, kx))
                    '画面外に出たら、非表示に設定する。
                    If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) <= -60 Or ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) >= (B1280 + 60) Or ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) <= -60 Or ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) >= (B720 + 60) Then
                        ' A bullet whose centre goes 60 pixels past any edge (x ≤ −60, x ≥ B1280 +
                        ' 60, y ≤ −60 or y ≥ B720 + 60) is parked at (3830, 355) with zero speed
                        ' and marked inactive. This frees the slot for the next Put.
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) = 3830
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) = 355
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dx(ky, kx) = 0
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dy(ky, kx) = 0
                        'アクティブレコードをオフに設定
                        ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(ky, kx) = 0
                    End If
                    '当たり判定(まだスリップしてる!)
                    If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) > 0 Then
                        ' The test runs right after the move, so a bullet parked on this call
                        ' still passes the x > 0 check with x = 3830. It applies when the player
                        ' is active or not yet flagged, and it hits when the bullet centre lies
                        ' within Px+20..Px+50 and Py+30..Py+70. For example, a player at (100,
                        ' 200) is hit by a bullet at (130, 250). A hit only sets ch_Jiki1_1_BonBon
                        ' to 1; the bullet stays active and keeps flying.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '左へ移動時---------------------------------
                            If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) <= (ch_Jiki1_1_Px + 50) Then
                                '下へ移動時---------------------------------
                                If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) <= (ch_Jiki1_1_Py + 70) Then
                                    'ボンボンを１増やす
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next kx
        Next ky
		
	End Sub
	
	''' <summary>
	''' Draws the MJ Val3 pool with the same rule and the same 46-by-26 sprite as the routine above,
	''' again only for the boss row. Bullets in lower rows are still moved and hit-tested but never
	''' drawn here.
	''' </summary>
	Public Sub DrawTeki1_1_MJ_V18_108_En_Val3_0_0(ByVal CanvasWork As Bitmap)
        Dim kx As Integer
        Dim ky As Integer
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix
		
		'=========================================================
		'ボスキャラクターをスクリーン上に描きます
		'=========================================================
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            'ステージ２！
            '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
            For ky = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For kx = 0 To ch_Teki1_1_MJ_V18_108_En_Val3_0_0_MAX
                    If ch_Teki1_1_MJ_V18_108_En_Val3_0_0_active(ky, kx) = 1 Then
                        ' For a bullet in slot 20, dr = π + 40π/180, so the angle is CInt(135 +
                        ' 220) = 355 degrees about the bullet's rounded centre.
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        'キャラクターの座標を中心に25度回転する。
                        '(135度の方向を0度として計算)
                        myMatrix.RotateAt(CInt(135 + ch_Teki1_1_MJ_V18_108_En_Val3_0_0_dr(ky, kx) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx)), CInt(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx))))
                        '回転用座標を割り当てる
                        g = Graphics.FromImage(CanvasWork)
                        ' Offsetting by (23, 13), half the sprite's width and height, centres the
                        ' image on the rotation pivot.
                        g.Transform = myMatrix
                        '=========================================================
                        '中心座標から中心点を割り出す。
                        'V18_108_En_Val3_0_0.png　46×26  　c(23, 13)
                        Call g.DrawImage(PicSt2_Fbs2_12_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_x(ky, kx) - 23), CInt(ch_Teki1_1_MJ_V18_108_En_Val3_0_0_y(ky, kx) - 13)), New Size(46, 26)), New Rectangle(New Point(0, 0), New Size(46, 26)), GraphicsUnit.Pixel)
                        ' Released per bullet because the next active bullet builds its own
                        ' Graphics and matrix.
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next kx
            Next ky
        End If
	End Sub
	
	
	
	''' <summary>
	''' Resets the Val4 pool the same way the MJ Val3 pool is reset: every slot parked at (3830,
	''' 360), speeds, heading and records zeroed, active cleared.
	''' </summary>
	Public Sub InitTeki1_1_V18_108_En_Val4_0_0()
        Dim kx As Integer
        Dim ky As Integer
		
		'共通の初期化============================================================================
        For ky = 0 To ch_Teki1_1_MAX
            For kx = 0 To ch_Teki1_1_V18_108_En_Val4_0_0_MAX
                ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) = 3830
                ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) = 360
                ch_Teki1_1_V18_108_En_Val4_0_0_dx(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_dy(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_drt(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_acnt(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_stf(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_bonbon(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_bonbon_cnt(ky, kx) = 0
                ch_Teki1_1_V18_108_En_Val4_0_0_active(ky, kx) = 0
            Next kx
            ' Clears each row's launch counter, so the Val4 Set starts its 200-call cycle from
            ' zero.
            ch_Teki1_1_V18_108_En_Val4_0_0_cnt(ky) = 0
        Next ky
		
	End Sub
	
	''' <summary>
	''' Follows the same launch rules as the MJ Val3 Put, using the Val4 arrays. It acts only on
	''' inactive slots, sets speed 16 and gives each block of eighteen slots a ring of headings.
	''' Only the spawn circle differs.
	''' </summary>
	Public Sub PutTeki1_1_V18_108_En_Val4_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        '未使用で有効なものを出現する
        If ch_Teki1_1_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 0 Then
            'ステージ２！
            '最初にフレーム数をセット===================================================
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' The constants add up to +86, the radius is 180 and the angle is π −
                    ' 0.8·Rtk1_2°, so x = Px + 86 − 180·cos(0.8·Rtk1_2°); at Rtk1_2 = 0 this is Px
                    ' − 94. The angle turns the opposite way from the Val3 spawn angle and 8/3 as
                    ' fast.
                    ch_Teki1_1_V18_108_En_Val4_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 9 - 84 - 34 + 114 - 105 + 164 + 180 + 180 * Math.Cos(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                    ' The constants add up to −231, and the Rt records are added here rather than
                    ' subtracted. Since sin(π − θ) = sin θ, y = Py − 231 + 3·Rt1_2 + 3·Rt1_3 +
                    ' 180·sin(0.8·Rtk1_2°); with all records at 0 this is Py − 231.
                    ch_Teki1_1_V18_108_En_Val4_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 - 67 + 30 - 13 - 39 - 63 - 118 + 3 * ch_Teki1_1_Rt1_2(Kazu0) + 3 * ch_Teki1_1_Rt1_3(Kazu0) + 90 + 180 * Math.Sin(Math.PI - 0.8 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
                End If
            End If
            '誘導弾と雑魚を初期化、出現させる
            If Kazu1 >= 0 And Kazu1 <= 107 Then
                'ディスタンスを割り当てる
                ch_Teki1_1_V18_108_En_Val4_0_0_dx(Kazu0, Kazu1) = 16
                ' Both step sizes are 16, giving 16 pixels per Move call along the heading.
                ch_Teki1_1_V18_108_En_Val4_0_0_dy(Kazu0, Kazu1) = 16
            End If
            ' Headings match the MJ Val3 rings: 20-degree steps from π within each block of
            ' eighteen slots.
            If Kazu1 >= 0 And Kazu1 <= 17 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 0)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 18 And Kazu1 <= 35 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 18)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 36 And Kazu1 <= 53 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 36)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 54 And Kazu1 <= 71 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 54)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 72 And Kazu1 <= 89 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 72)) * Math.PI / 180 + Math.PI
            End If
            If Kazu1 >= 90 And Kazu1 <= 107 Then
                'ステージ２！ ================================================================
                '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
                'ディレクションレコードをＮ度単位でセット
                ch_Teki1_1_V18_108_En_Val4_0_0_dr(Kazu0, Kazu1) = CInt(20 * (Kazu1 - 90)) * Math.PI / 180 + Math.PI
            End If
            '--------ロジックレコードをゼロに初期化
            ch_Teki1_1_V18_108_En_Val4_0_0_drt(Kazu0, Kazu1) = 0
            '--------アキュムレイトレコードをゼロに初期化
            ch_Teki1_1_V18_108_En_Val4_0_0_acnt(Kazu0, Kazu1) = 0
            '--------スタックレコードを初期化
            ch_Teki1_1_V18_108_En_Val4_0_0_stf(Kazu0, Kazu1) = 1
            '--------ボンボンレコードを初期化
            ch_Teki1_1_V18_108_En_Val4_0_0_bonbon(Kazu0, Kazu1) = 0
            '--------ボンボンカウントレコードを初期化
            ch_Teki1_1_V18_108_En_Val4_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            '--------アクティブレコードをオンに設定
            ch_Teki1_1_V18_108_En_Val4_0_0_active(Kazu0, Kazu1) = 1
        End If
		
	End Sub
	
	''' <summary>
	''' Uses the same 200-call cycle as the MJ Val3 Set, launching Val4 rings on counts 10, 15, 30,
	''' 35, 50 and 55 for the boss row only while m_Back_No is 1 to 7.
	''' </summary>
	Public Sub SetTeki1_1_V18_108_En_Val4_0_0(ByVal Kazu0 As Integer)
        Dim Kazu1 As Integer
		
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            '========================================================================================
            'ここから自動発射設定============================================================================
            'キャラクター：ボス＝ステージ２にて使用する！
            '========================================================================================
			
            '波動攻撃：FbsV18_108_En_Val3_0_0(全方向8度)(8球)
            If Kazu0 = ch_Teki1_1_MAX Then
                'フレームレコードに１を加算
                ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) += 1
                ' As in the Val3 timer, a ring fires only on the exact count, and slots still
                ' active from the previous cycle are left untouched.
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 10 Then
                    For Kazu1 = 0 To 17
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 15 Then
                    For Kazu1 = 18 To 35
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 30 Then
                    For Kazu1 = 36 To 53
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 35 Then
                    For Kazu1 = 54 To 71
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 50 Then
                    For Kazu1 = 72 To 89
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 55 Then
                    For Kazu1 = 90 To 107
                        'キャラクター１に格納された弾を発射する
                        Call PutTeki1_1_V18_108_En_Val4_0_0(Kazu0, Kazu1)
                    Next Kazu1
                End If
                ' Both branches wrap the counter at 200, so the test on Kazu0 does not change the
                ' cycle length.
                If Kazu0 = 54 Or Kazu0 = 55 Then
                    If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) >= 200 Then
                        'フレームレコードをゼロに初期化
                        ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 0
                    End If
                Else
                    If ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) >= 200 Then
                        'フレームレコードをゼロに初期化
                        ch_Teki1_1_V18_108_En_Val4_0_0_cnt(Kazu0) = 0
                    End If
                End If
            End If
        End If
		
	End Sub
	
	''' <summary>
	''' Applies the same movement, off-screen retirement and player hit test as the MJ Val3 Move to
	''' every row of the Val4 arrays, without a stage check.
	''' </summary>
	Public Sub MoveTeki1_1_V18_108_En_Val4_0_0()
        Dim kx As Integer
        Dim ky As Integer
		
		'キャラクターを移動させます
        For ky = 0 To ch_Teki1_1_MAX
            For kx = 0 To ch_Teki1_1_V18_108_En_Val4_0_0_MAX
                '使用中なら
                If ch_Teki1_1_V18_108_En_Val4_0_0_active(ky, kx) = 1 Then
                    '新しいキャラクターの座標をセットする
                    ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) = ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) + ch_Teki1_1_V18_108_En_Val4_0_0_dx(ky, kx) * Math.Cos(ch_Teki1_1_V18_108_En_Val4_0_0_dr(ky, kx))
                    ' The position is a floating-point sum, so a bullet keeps sub-pixel positions
                    ' between frames and is rounded only when drawn.
                    ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) = ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) + ch_Teki1_1_V18_108_En_Val4_0_0_dy(ky, kx) * Math.Sin(ch_Teki1_1_V18_108_En_Val4_0_0_dr(ky, kx))
                    '画面外に出たら、非表示に設定する。
                    If ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) <= -60 Or ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) >= (B1280 + 60) Or ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) <= -60 Or ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) >= (B720 + 60) Then
                        ' Parked at (3830, 355) with zero speed, outside the screen margin, once
                        ' the centre crosses it; the inactive flag set below lets Put reuse the
                        ' slot.
                        ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) = 3830
                        ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) = 355
                        ch_Teki1_1_V18_108_En_Val4_0_0_dx(ky, kx) = 0
                        ch_Teki1_1_V18_108_En_Val4_0_0_dy(ky, kx) = 0
                        'アクティブレコードをオフに設定
                        ch_Teki1_1_V18_108_En_Val4_0_0_active(ky, kx) = 0
                    End If
                    '当たり判定(まだスリップしてる!)
                    If ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) > 0 Then
                        ' Uses the same player box as the Val3 hit test, Px+20..Px+50 by
                        ' Py+30..Py+70. A hit only sets the flag to 1 and does not deactivate the
                        ' bullet.
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            '左へ移動時---------------------------------
                            If ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) >= (ch_Jiki1_1_Px + 20) And ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) <= (ch_Jiki1_1_Px + 50) Then
                                '下へ移動時---------------------------------
                                If ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) >= (ch_Jiki1_1_Py + 30) And ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) <= (ch_Jiki1_1_Py + 70) Then
                                    'ボンボンを１増やす
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next kx
        Next ky
		
	End Sub
	
	''' <summary>
	''' Draws the boss row of the Val4 pool with its own 44-by-22 sprite. It uses the same rule of
	''' 135 degrees plus the heading, applied about the bullet centre.
	''' </summary>
	Public Sub DrawTeki1_1_V18_108_En_Val4_0_0(ByVal CanvasWork As Bitmap)
        Dim kx As Integer
        Dim ky As Integer
        Dim g As Graphics
        Dim myMatrix As System.Drawing.Drawing2D.Matrix
		
		'=========================================================
		'ボスキャラクターをスクリーン上に描きます
		'=========================================================
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            'ステージ２！
            '誘導弾：V18_108_En_Val4_0_0(2列)(8球)
            For ky = ch_Teki1_1_MAX To ch_Teki1_1_MAX
                For kx = 0 To ch_Teki1_1_V18_108_En_Val4_0_0_MAX
                    If ch_Teki1_1_V18_108_En_Val4_0_0_active(ky, kx) = 1 Then
                        ' A fresh matrix and Graphics per bullet keep each rotation independent;
                        ' both are disposed after the sprite is drawn.
                        myMatrix = New System.Drawing.Drawing2D.Matrix()
                        'キャラクターの座標を中心に25度回転する。
                        '(135度の方向を0度として計算)
                        myMatrix.RotateAt(CInt(135 + ch_Teki1_1_V18_108_En_Val4_0_0_dr(ky, kx) * 180 / Math.PI), New PointF(CInt(ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx)), CInt(ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx))))
                        '回転用座標を割り当てる
                        g = Graphics.FromImage(CanvasWork)
                        ' Offsetting by (22, 11), half of 44 by 22, puts the sprite's centre on
                        ' the rotation pivot.
                        g.Transform = myMatrix
                        '=========================================================
                        '中心座標から中心点を割り出す。
                        'V18_108_En_Val3_0_0.png　44×22  　c(22, 11)
                        Call g.DrawImage(PicSt2_Fbs2_7_Val01.Image, New Rectangle(New Point(CInt(ch_Teki1_1_V18_108_En_Val4_0_0_x(ky, kx) - 22), CInt(ch_Teki1_1_V18_108_En_Val4_0_0_y(ky, kx) - 11)), New Size(44, 22)), New Rectangle(New Point(0, 0), New Size(44, 22)), GraphicsUnit.Pixel)
                        ' Both objects are released every iteration because a new pair is made for
                        ' the next active bullet.
                        g.Dispose()
                        myMatrix.Dispose()
                    End If
                Next kx
            Next ky
        End If
	End Sub
	
	''' <summary>
	''' Resets the MJ Val4 pool like the other pools: every slot parked at (3830, 360), speeds,
	''' heading and records zeroed, active cleared.
	''' </summary>
	Public Sub InitTeki1_1_MJ_V18_108_En_Val4_0_0()
        Dim kx As Integer
        Dim ky As Integer
		
		'共通の初期化============================================================================
        For ky = 0 To ch_Teki1_1_MAX
            For kx = 0 To ch_Teki1_1_MJ_V18_108_En_Val4_0_0_MAX
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_x(ky, kx) = 3830
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_y(ky, kx) = 360
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dx(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dy(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_dr(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_drt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_acnt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_stf(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_bonbon_cnt(ky, kx) = 0
                ch_Teki1_1_MJ_V18_108_En_Val4_0_0_active(ky, kx) = 0
            Next kx
            ' Cleared once per row after that row's slots, since the counter has only the row
            ' index.
            ch_Teki1_1_MJ_V18_108_En_Val4_0_0_cnt(ky) = 0
        Next ky
		
	End Sub
End Class
