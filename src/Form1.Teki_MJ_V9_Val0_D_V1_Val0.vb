' Drives three families of enemy shots held in parallel two-dimensional arrays indexed by enemy
' number and shot slot: position x/y, per-axis speed dx/dy, heading dr in radians, a heading timer
' drt and an active flag. A Set routine raises a per-enemy counter on each call and, at fixed
' counts, calls Put to activate a free slot near the enemy's ch_Teki1_1_Px/Py. Move then re-aims,
' advances, retires and hit-tests each active slot, and Draw renders it rotated to its heading.
' Init must run first, since it parks every slot at (3830, 355) with zero speed and marks it
' inactive. Spawning, aiming and drawing only happen while m_Back_No is 1 to 7, and a hit writes
' only ch_Jiki1_1_BonBon outside these arrays.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	'PtnTeki1_1_V9_Val1_0_0の動き
	Public Sub MoveTeki1_1_V9_Val1_0_0()
		' Slots of enemies 29 to 33 are re-aimed only while the background is 1 to 7, but every
		' active slot of any enemy is moved, retired when off-screen and hit-tested.
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_V9_Val1_0_0_MAX
				If ch_Teki1_1_V9_Val1_0_0_active(i, j) = 1 Then
					If m_Back_No >= 1 And m_Back_No <= 7 Then
						If (i >= 29 And i <= 32) Or i = 33 Then
							ch_Teki1_1_V9_Val1_0_0_drt(i, j) = ch_Teki1_1_V9_Val1_0_0_drt(i, j) + 1
							' Slots split into nine groups of 20, each with a base angle in
							' degrees: 180, then alternately +8, −8, +16, −16 and so on, a fan 8
							' degrees apart. Half of Rtk1_2 is subtracted from all groups; with
							' Rtk1_2 = 20, slots 0–19 get 170 and slots 20–39 get 178.
							If j >= 0 And j <= 19 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(180 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 20 And j <= 39 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(188 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 40 And j <= 59 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(172 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 60 And j <= 79 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(196 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 80 And j <= 99 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(164 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 100 And j <= 119 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(204 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 120 And j <= 139 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(156 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 140 And j <= 159 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(212 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 160 And j <= 179 Then MovePtnTeki1_1_V9_Val1_0_0_n28_32(i, j, CInt(148 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
						End If
					End If
					' Speed is per axis, so each tick a shot moves dx·cos(dr) in x and dy·sin(dr)
					' in y; with dx = dy = 16 and dr = π it moves 16 pixels left and not at all in
					' y.
					ch_Teki1_1_V9_Val1_0_0_x(i, j) = ch_Teki1_1_V9_Val1_0_0_x(i, j) + ch_Teki1_1_V9_Val1_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_V9_Val1_0_0_dr(i, j))
					ch_Teki1_1_V9_Val1_0_0_y(i, j) = ch_Teki1_1_V9_Val1_0_0_y(i, j) + ch_Teki1_1_V9_Val1_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_V9_Val1_0_0_dr(i, j))
					' Outside the box −60 < x < 1340, −600 < y < 1320 the slot is returned to
					' Init's parked state and freed so Put can reuse it.
					If ch_Teki1_1_V9_Val1_0_0_x(i, j) <= -60 Or ch_Teki1_1_V9_Val1_0_0_x(i, j) >= 1340 Or ch_Teki1_1_V9_Val1_0_0_y(i, j) <= -600 Or ch_Teki1_1_V9_Val1_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_V9_Val1_0_0_x(i, j) = 3830
                        ch_Teki1_1_V9_Val1_0_0_y(i, j) = 355
                        ch_Teki1_1_V9_Val1_0_0_dx(i, j) = 0
                        ch_Teki1_1_V9_Val1_0_0_dy(i, j) = 0
                        ch_Teki1_1_V9_Val1_0_0_active(i, j) = 0
                    End If
					' The test uses this tick's new position. A hit inside x from Px+30 to Px+70
					' and y from Py+20 to Py+40 only sets ch_Jiki1_1_BonBon to 1; it never clears
					' it and leaves the shot active.
					If ch_Teki1_1_V9_Val1_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V9_Val1_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V9_Val1_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_V9_Val1_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V9_Val1_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	
	'PtnTeki1_1_V9_Val1_0_0の描画
	Public Sub DrawTeki1_1_V9_Val1_0_0(ByVal CanvasWork As Bitmap)
		' Only enemies 29 to 33 are drawn, and only while the background is 1 to 7.
		Dim i, j As Integer
		Dim MTX As System.Drawing.Drawing2D.Matrix
		Dim gg As Graphics
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			For i = 29 To 33
				For j = 0 To ch_Teki1_1_V9_Val1_0_0_MAX
					If ch_Teki1_1_V9_Val1_0_0_active(i, j) = 1 Then
						'変換行列オブジェクトの作成
						MTX = New System.Drawing.Drawing2D.Matrix
						' The canvas is turned about the shot's centre by its heading plus 180
						' degrees, rounded to whole degrees; for dr = π the turn is 360, so the
						' sprite appears unrotated.
						Call MTX.RotateAt(CInt(180 + ch_Teki1_1_V9_Val1_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_V9_Val1_0_0_x(i, j)), CInt(ch_Teki1_1_V9_Val1_0_0_y(i, j))))
						'表示
						gg = Graphics.FromImage(CanvasWork)
						gg.Transform = MTX
						If i >= 29 And i <= 32 Then
							' The source rectangle takes the 52×22 region at the image's origin,
							' and the destination is shifted by half that size so the sprite is
							' centred on (x, y); enemy 33 uses a 62×26 image instead.
							gg.DrawImage(PicSt2_Sfs4_5_Val00.Image, New Rectangle((New Point(CInt(ch_Teki1_1_V9_Val1_0_0_x(i, j) - 26), CInt(ch_Teki1_1_V9_Val1_0_0_y(i, j) - 11))), New System.Drawing.Size(52, 22)), New Rectangle((New Point(0, 0)), New System.Drawing.Size(52, 22)), GraphicsUnit.Pixel)
						End If
						If i = 33 Then
							gg.DrawImage(PicSt2_Sfs2_8_Val00.Image, New Rectangle((New Point(CInt(ch_Teki1_1_V9_Val1_0_0_x(i, j) - 31), CInt(ch_Teki1_1_V9_Val1_0_0_y(i, j) - 13))), New System.Drawing.Size(62, 26)), New Rectangle((New Point(0, 0)), New System.Drawing.Size(62, 26)), GraphicsUnit.Pixel)
						End If
						gg.Dispose()
						MTX.Dispose()
					End If
				Next 
			Next 
		End If
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の初期化
	Public Sub InitTeki1_1_MJ_V9_Val0_0_0()
		' Clears every slot of every enemy to the parked spot with no speed, heading, timers or
		' flags, and zeroes each enemy's spawn counter; Put and Move treat this as the free state.
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_MJ_V9_Val0_0_0_MAX
				ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) = 3830
				ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) = 355
				ch_Teki1_1_MJ_V9_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_MJ_V9_Val0_0_0_active(i, j) = 0
			Next 
			ch_Teki1_1_MJ_V9_Val0_0_0_cnt(i) = 0
		Next 
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の登録
	Public Sub PutTeki1_1_MJ_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		' An active slot is left untouched, so a repeated call cannot restart a shot in flight.
		If ch_Teki1_1_MJ_V9_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No >= 1 And m_Back_No <= 7 Then
				' Only the last enemy, ch_Teki1_1_MAX, gets a spawn point, speed and heading; for
				' any other enemy the slot is still activated below with whatever position and
				' speed it already held.
				If Kazu0 = ch_Teki1_1_MAX Then
					' The spawn lies 520 pixels from (Px − 67, Py + 24) along θ = π − half of
					' Rtk1_2 in degrees. With Rtk1_2 = 0, θ = π, so x = Px − 587, y = Py + 24, and
					' the shot moves left at 16 per tick.
					ch_Teki1_1_MJ_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 447 + 520 + 520 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
					ch_Teki1_1_MJ_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 + 25 + 50 + 520 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180)
					ch_Teki1_1_MJ_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_MJ_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_MJ_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
			End If
			' Timers and flags are reset for every enemy number, with the active flag set last.
			ch_Teki1_1_MJ_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_MJ_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_MJ_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_MJ_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_MJ_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_MJ_V9_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の登録1
	Public Sub Set_Put1_Teki1_1_MJ_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		' Fires slot ie1 when the counter equals 5 + 5·ie1, so slot 0 at count 5 and slot 3 at
		' count 20.
		If ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, ie1)
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の登録3
	Public Sub Set_Put3_Teki1_1_MJ_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		' Same timing as Set_Put1, but one slot in each of the nine 20-slot angle groups fires
		' together, giving a nine-way fan; at count 15, ie1 = 2 fires slots 2, 22, …, 162.
		If ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, ie1)
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 20 + ie1) ' 20
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 40 + ie1) ' 40
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 60 + ie1) ' 60
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 80 + ie1) ' 80
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 100 + ie1) '100
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 120 + ie1) '120
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 140 + ie1) '140
			Call PutTeki1_1_MJ_V9_Val0_0_0(Kazu0, 160 + ie1) '160
		End If
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の登録
	Public Sub SetTeki1_1_MJ_V9_Val0_0_0(ByVal Kazu0 As Integer)
		Dim ie1 As Integer
		' Acts only for the last enemy. The counter is raised before matching and wraps at 200, so
		' within a cycle it runs 1 to 200: ie1 0 to 19 fire at counts 5 to 100, one volley every 5
		' calls, then 100 quiet calls.
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			If Kazu0 = ch_Teki1_1_MAX Then
				ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) + 1
				ie1 = 0
				Do
					Call Set_Put3_Teki1_1_MJ_V9_Val0_0_0(Kazu0, ie1)
					ie1 = ie1 + 1
					If ie1 > 19 Then Exit Do
				Loop 
				If ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) >= 200 Then ch_Teki1_1_MJ_V9_Val0_0_0_cnt(Kazu0) = 0
			End If
		End If
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の動きパターン(n28〜n32)
	Public Sub MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
		' Move raises drt before each call, so it runs 1 to 301; at 301 the heading is not set and
		' drt wraps to 0. The heading is thus re-read from Suuji1 on 300 of every 301 ticks,
		' following changes in Rtk1_2.
		If ch_Teki1_1_MJ_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_MJ_V9_Val0_0_0_drt(ie0, ie1) <= 300 Then ch_Teki1_1_MJ_V9_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		If ch_Teki1_1_MJ_V9_Val0_0_0_drt(ie0, ie1) >= 301 Then ch_Teki1_1_MJ_V9_Val0_0_0_drt(ie0, ie1) = 0
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の動き
	Public Sub MoveTeki1_1_MJ_V9_Val0_0_0()
		' Same update as the V9 routine above, but only the last enemy's slots are re-aimed, using
		' the nine 20-slot groups that Set_Put3 fills together.
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_MJ_V9_Val0_0_0_MAX
				If ch_Teki1_1_MJ_V9_Val0_0_0_active(i, j) = 1 Then
					If m_Back_No >= 1 And m_Back_No <= 7 Then
						If i = ch_Teki1_1_MAX Then
							ch_Teki1_1_MJ_V9_Val0_0_0_drt(i, j) = ch_Teki1_1_MJ_V9_Val0_0_0_drt(i, j) + 1
							If j >= 0 And j <= 19 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(180 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 20 And j <= 39 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(188 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 40 And j <= 59 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(172 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 60 And j <= 79 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(196 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 80 And j <= 99 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(164 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 100 And j <= 119 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(204 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 120 And j <= 139 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(156 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 140 And j <= 159 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(212 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
							If j >= 160 And j <= 179 Then MovePtnTeki1_1_MJ_V9_Val0_0_0_n28_32(i, j, CInt(148 - 0.5 * ch_Teki1_1_Rtk1_2(i)))
						End If
					End If
					ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) = ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) + ch_Teki1_1_MJ_V9_Val0_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_MJ_V9_Val0_0_0_dr(i, j))
					ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) = ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) + ch_Teki1_1_MJ_V9_Val0_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_MJ_V9_Val0_0_0_dr(i, j))
					If ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) <= -60 Or ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) >= 1340 Or ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) <= -600 Or ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) >= 1320 Then
                        ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) = 3830
                        ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) = 355
                        ch_Teki1_1_MJ_V9_Val0_0_0_dx(i, j) = 0
                        ch_Teki1_1_MJ_V9_Val0_0_0_dy(i, j) = 0
                        ch_Teki1_1_MJ_V9_Val0_0_0_active(i, j) = 0
                    End If
					If ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) <= ch_Jiki1_1_Px + 70 Then
								If ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) <= ch_Jiki1_1_Py + 40 Then
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
				End If
			Next 
		Next 
	End Sub
	
	'PtnTeki1_1_MJ_V9_Val0_0_0の描画
	Public Sub DrawTeki1_1_MJ_V9_Val0_0_0(ByVal CanvasWork As Bitmap)
		' The loop covers only the last enemy; each shot is a 48×44 sprite centred on its position
		' and rotated as in the V9 drawing.
		Dim i, j As Integer
		Dim MTX As System.Drawing.Drawing2D.Matrix
		Dim gg As Graphics
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			For i = ch_Teki1_1_MAX To ch_Teki1_1_MAX
				For j = 0 To ch_Teki1_1_MJ_V9_Val0_0_0_MAX
					If ch_Teki1_1_MJ_V9_Val0_0_0_active(i, j) = 1 Then
						'変換行列オブジェクトの作成
						MTX = New System.Drawing.Drawing2D.Matrix
						Call MTX.RotateAt(CInt(180 + ch_Teki1_1_MJ_V9_Val0_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j)), CInt(ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j))))
						'表示
						gg = Graphics.FromImage(CanvasWork)
						gg.Transform = MTX
						gg.DrawImage(PicSt2_Fbs2_0_Val00.Image, New Rectangle((New Point(CInt(ch_Teki1_1_MJ_V9_Val0_0_0_x(i, j) - 24), CInt(ch_Teki1_1_MJ_V9_Val0_0_0_y(i, j) - 22))), New System.Drawing.Size(48, 44)), New Rectangle((New Point(0, 0)), New System.Drawing.Size(48, 44)), GraphicsUnit.Pixel)
						gg.Dispose()
						MTX.Dispose()
					End If
				Next 
			Next 
		End If
	End Sub
	
	'PtnTeki1_1_D_V1_Val0_0_0の初期化
	Public Sub InitTeki1_1_D_V1_Val0_0_0()
		' Same reset as the MJ Init, applied to the D_V1 arrays.
		Dim i, j As Integer
		For i = 0 To ch_Teki1_1_MAX
			For j = 0 To ch_Teki1_1_D_V1_Val0_0_0_MAX
				ch_Teki1_1_D_V1_Val0_0_0_x(i, j) = 3830
				ch_Teki1_1_D_V1_Val0_0_0_y(i, j) = 355
				ch_Teki1_1_D_V1_Val0_0_0_dx(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_dy(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_dr(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_drt(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_acnt(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_stf(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_bonbon(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(i, j) = 0
				ch_Teki1_1_D_V1_Val0_0_0_active(i, j) = 0
			Next 
			ch_Teki1_1_D_V1_Val0_0_0_cnt(i) = 0
		Next 
	End Sub
	
	'PtnTeki1_1_D_V1_Val0_0_0の登録
	Public Sub PutTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
		' Spawn point depends on the firing enemy's number; enemies outside the listed ranges get
		' only the timer reset and activation. Speed and heading are set only for slots 0 to 19.
		If ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No >= 1 And m_Back_No <= 7 Then
				' ch_Teki1_1_Px,ch_Teki1_1_PyをPtnTeki1_1_D_V1_Val0_0_0*_x,PtnTeki1_1_D_V1_Val0_0_0*_yにコピー
				If Kazu0 >= 3 And Kazu0 <= 6 Then
					' cos π = −1 and sin π is about 0, so the shot starts near (Px − 17, Py + 30)
					' and moves left at 10 per tick.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 17 + 15 * Math.Cos(Math.PI)
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 15 + 15 * Math.Sin(Math.PI)
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
				End If
				If Kazu0 >= 12 And Kazu0 <= 17 Then
					' Starts at (Px − 5, Py + 33) and moves left at 10 per tick.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 - 20
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 18
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
				End If
				If Kazu0 = 19 Then
					' ch_Teki1_1_MAX is added to the y offset; heading π/2 gives cos 0 and sin 1,
					' so the shot moves 9 per tick toward larger y.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 13 + ch_Teki1_1_MAX
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2
				End If
				If Kazu0 = 18 Then
					' Heading φ = 90° + 135° − 4.5° × (Rt1_3 + Rt1_4 + Rt1_5), and both x and y
					' are offset by cos φ, scaled 100 and 120. With all three at 0, φ = 225° and
					' cos φ ≈ −0.707, so the shot starts near (Px − 96, Py + 26) and moves toward
					' smaller x and y.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 + 50 + 100 * Math.Cos(Math.PI / 2 + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180)
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 21 + 120 + 120 * Math.Cos(Math.PI / 2 + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180)
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 10
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI / 2 + (135 - 4.5 * ch_Teki1_1_Rt1_3(Kazu0) - 4.5 * ch_Teki1_1_Rt1_4(Kazu0) - 4.5 * ch_Teki1_1_Rt1_5(Kazu0)) * Math.PI / 180
				End If
				If Kazu0 = 20 Then
					' Starts at (Px + 15, Py − 13); at 3π/2, sin = −1, so y falls by 9 per tick.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 55 + 70
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 13
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
				End If
				If Kazu0 >= 25 And Kazu0 <= 28 Then
					' Offsets reduce to x = Px − 6 − 2·Rt1_2 and y = Py + 54 − 2·Rt1_3 + 2·Rt1_4 +
					' 2·Rt1_5; the shot moves toward smaller y at 15 per tick.
					ch_Teki1_1_D_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 15 - 70 + 20 - 2 * ch_Teki1_1_Rt1_2(Kazu0) + 59
					ch_Teki1_1_D_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 25 + 30 - 2 * ch_Teki1_1_Rt1_3(Kazu0) + 2 * ch_Teki1_1_Rt1_4(Kazu0) + 2 * ch_Teki1_1_Rt1_5(Kazu0) + 49
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dx(Kazu0, Kazu1) = 15
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dy(Kazu0, Kazu1) = 15
					If Kazu1 >= 0 And Kazu1 <= 19 Then ch_Teki1_1_D_V1_Val0_0_0_dr(Kazu0, Kazu1) = 3 * Math.PI / 2
				End If
			End If
			ch_Teki1_1_D_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_D_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_D_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	
	'PtnTeki1_1_D_V1_Val0_0_0の登録1
	Public Sub SetPtn1Teki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		' Fires slot i when the counter equals 4·i.
		If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = i + 3 * i Then PutTeki1_1_D_V1_Val0_0_0(Kazu0, i)
	End Sub
	
	'PtnTeki1_1_D_V1_Val0_0_0の登録5
	Public Sub SetPtn5Teki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
		' Fires slot i when the counter equals 5·i, e.g. slot 7 at count 35.
		If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 5 * i Then PutTeki1_1_D_V1_Val0_0_0(Kazu0, i)
	End Sub
	
	'PtnTeki1_1_D_V1_Val0_0_0の登録
	Public Sub SetTeki1_1_D_V1_Val0_0_0(ByVal Kazu0 As Integer)
		Dim i As Integer
		' The counter rises for any enemy, but only enemies 3–6, 12–20 and 25–28 try to fire and
		' have it wrapped. Raised before matching and reset at 95, it runs 1 to 95 per cycle, so
		' slots 1 to 19 fire at counts 5 to 95, one every 5 calls.
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) + 1
            If (Kazu0 >= 3 And Kazu0 <= 6) Or (Kazu0 >= 12 And Kazu0 <= 17) Or (Kazu0 >= 18 And Kazu0 <= 20) Or (Kazu0 >= 25 And Kazu0 <= 28) Then
                i = 0
                Do
                    Call SetPtn5Teki1_1_D_V1_Val0_0_0(Kazu0, i)
                    i = i + 1
                    If i > 19 Then Exit Do
                Loop
                If ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) >= 95 Then ch_Teki1_1_D_V1_Val0_0_0_cnt(Kazu0) = 0
            End If
		End If
	End Sub
End Class
