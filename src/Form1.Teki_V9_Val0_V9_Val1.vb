' Fires, moves, hit-tests and draws fans of enemy shots on the form, using two families of shot
' slot arrays indexed by an enemy number and a slot number. A Set routine is called repeatedly for
' one enemy. It advances that enemy's counter, and every 5 counts it arms a nine-shot fan through
' the Put routine. The Put routine places each shot at a muzzle point derived from the enemy
' position and its turn angle ch_Teki1_1_Rtk1_2. The move routine then holds each live shot on its
' fan heading through a MovePtn helper, advances it, retires it off screen and flags a hit on the
' player box, while the draw routine paints each live shot rotated to its heading. All of it is
' gated on m_Back_No being 1 to 7, and the Val1 family mirrors Val0 by subtracting the turn angle
' instead of adding it.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Imaging
Partial Public Class Form1
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Arms one shot slot only if it is free; a slot still in flight is left untouched, so a volley
	''' that lands on a busy slot simply skips it.
	''' </summary>
	Public Sub PutTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer) 'Åöî≠éÀÇ∑ÇÈ
		If ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
			If m_Back_No >= 1 And m_Back_No <= 7 Then 'Å§ÇR
				
				If Kazu0 = 24 Then
					' Fixed muzzle for enemy 24: the x constants sum to Px - 469 and y to Py + 125
					' minus ch_Teki1_1_Bkf1_1_Hn1_1_MAX; a heading of PI means straight left at 16
					' per step.
					ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 65 - 48 + 24 - 41 - 264
					ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21 + 31 + 33 + 19
					
					ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI
				End If
				If Kazu0 >= 29 And Kazu0 <= 32 Then
					' The muzzle sits 520 out from a pivot at (Px - 188, Py - 68), along heading
					' PI plus half of ch_Teki1_1_Rtk1_2 in degrees, so the gun point swings with
					' the enemy's turn; with a turn of 0 this gives (Px - 708, Py - 68).
					ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441 + 520 + (520 * Math.Cos(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16 + 50 + (520 * Math.Sin(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					
					ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
				
				If Kazu0 = 33 Then
					' Same scheme with a 350 radius about the pivot (Px - 317, Py + 85); at a turn
					' of 0 the shot starts at (Px - 667, Py + 85).
					ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 - 66 - 125 - 271 + 350 + (350 * Math.Cos(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 25 + 74 - 24 + 35 + (350 * Math.Sin(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					
					ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
				
				If Kazu0 = ch_Teki1_1_MAX Then
					' Pivot (Px - 67, Py + 24), radius 520; at a turn of 0 the start is (Px - 587,
					' Py + 24).
					ch_Teki1_1_V9_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 447 + 520 + (520 * Math.Cos(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					ch_Teki1_1_V9_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 + 25 + 50 + (520 * Math.Sin(Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					
					ch_Teki1_1_V9_Val0_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val0_0_0_dr(Kazu0, Kazu1) = Math.PI + 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
				
			End If
			
			' Resets the per-slot timers and flags and marks the slot live. This also runs when no
			' branch above matched, in which case the slot keeps its previous position and speed.
			ch_Teki1_1_V9_Val0_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val0_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val0_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_V9_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val0_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	''' <summary>
	''' Single-shot variant: on the matching count it arms only slot ie1, with no fan.
	''' </summary>
	Public Sub Set_Put1_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
		End If
	End Sub
	Public Sub Set_Put3_Teki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		' Fires on counts 5, 10, ..., 100 for ie1 0 to 19, arming slot ie1 in each of nine 20-slot
		' groups, and each group later gets its own fan angle in the move routine; for example,
		' count 10 arms slots 1, 21, ..., 161.
		If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V9_Val0_0_0(Kazu0, ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 20 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 40 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 60 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 80 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 100 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 120 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 140 + ie1)
			PutTeki1_1_V9_Val0_0_0(Kazu0, 160 + ie1)
		End If
	End Sub
	''' <summary>
	''' Drives the volley clock for one enemy; only the enemies given a muzzle in
	''' PutTeki1_1_V9_Val0_0_0 advance it.
	''' </summary>
	Public Sub SetTeki1_1_V9_Val0_0_0(ByVal Kazu0 As Integer)
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			If Kazu0 = 24 Or (Kazu0 >= 29 And Kazu0 <= 32) Or Kazu0 = 33 Or Kazu0 = ch_Teki1_1_MAX Then
				' The count runs 1 to 200 per cycle: twenty volleys at counts 5 to 100, then a
				' pause until 200, where the counter returns to 0.
				ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) += 1
				For ie1 As Integer = 0 To 19
					Set_Put3_Teki1_1_V9_Val0_0_0(Kazu0, ie1)
				Next
				If ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) >= 200 Then
					ch_Teki1_1_V9_Val0_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Holds the shot on a fixed heading of Suuji1 degrees while the drt timer is 1 to 300. Suuji1
	''' is an Integer, so a fractional angle from the caller is rounded under Option Strict Off; for
	''' example, 187.5 becomes 188.
	''' </summary>
	Public Sub MovePtnTeki1_1_V9_Val0_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
		If ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) <= 300 Then
			ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		End If
		' Wraps the timer so the next increment brings it back to 1 and the heading keeps being
		' applied.
		If ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) >= 301 Then
			ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) = 0
		End If
	End Sub
	''' <summary>
	''' Steps every live shot once: set the heading, advance, retire it off screen, then test it
	''' against the player.
	''' </summary>
	Public Sub MoveTeki1_1_V9_Val0_0_0() 'Åöà⁄ìÆÇ∑ÇÈ
		For ie0 As Integer = 0 To ch_Teki1_1_MAX
			For ie1 As Integer = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
				If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
					If m_Back_No >= 1 And m_Back_No <= 7 Then

						'SFS5
						If ie0 = 24 Then
							' drt is incremented before the pattern call, so on the first move it
							' is 1, and the heading set at firing is replaced at once by the group
							' angle.
							ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) += 1
							' Nine 20-slot groups fan out around 180 degrees in 8-degree steps:
							' 180, 188, 172, 196, 164, 204, 156, 212, 148. Slots beyond 179 get no
							' pattern heading.
							If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180)
							If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + 8)
							If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - 8)
							If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (2 * 8))
							If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (2 * 8))
							If ie1 >= 100 And ie1 <= 119 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (3 * 8))
							If ie1 >= 120 And ie1 <= 139 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (3 * 8))
							If ie1 >= 140 And ie1 <= 159 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (4 * 8))
							If ie1 >= 160 And ie1 <= 179 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (4 * 8))
						End If
						
						
						If ie0 >= 29 And ie0 <= 32 Or ie0 = 33 Or ie0 = ch_Teki1_1_MAX Then
							ch_Teki1_1_V9_Val0_0_0_drt(ie0, ie1) += 1
							' Same fan turned by half of ch_Teki1_1_Rtk1_2, rounded to whole
							' degrees by the Integer parameter.
							If ie1 >= 0 And ie1 <= 19 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 20 And ie1 <= 39 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + 8 + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 40 And ie1 <= 59 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - 8 + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 60 And ie1 <= 79 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (2 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 80 And ie1 <= 99 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (2 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 100 And ie1 <= 119 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (3 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 120 And ie1 <= 139 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (3 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 140 And ie1 <= 159 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 + (4 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
							If ie1 >= 160 And ie1 <= 179 Then MovePtnTeki1_1_V9_Val0_0_0_n28_32(ie0, ie1, 180 - (4 * 8) + 0.5 * ch_Teki1_1_Rtk1_2(ie0))
						End If
						
					End If
					' Polar step: with speed 16 and heading 188 degrees, x changes by about -15.84
					' and y by about -2.23, so the shot drifts up the screen while moving left.
					ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) += ch_Teki1_1_V9_Val0_0_0_dx(ie0, ie1) * Math.Cos(ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1))
					ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) += ch_Teki1_1_V9_Val0_0_0_dy(ie0, ie1) * Math.Sin(ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1))
					
					' Outside the window -60..1340 by -600..1320, the shot is parked at the same
					' off-screen point the init routine uses, stopped and freed for reuse.
					If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) <= -60 Or _
						ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) >= 1340 Or _
						ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) <= -600 Or _
						ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) >= 1320 Then
						ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) = 3830
						ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) = 355
						ch_Teki1_1_V9_Val0_0_0_dx(ie0, ie1) = 0
						ch_Teki1_1_V9_Val0_0_0_dy(ie0, ie1) = 0
						ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 0
					End If
					
					' Hit test against a 40 by 20 box offset from the player position; it only
					' sets ch_Jiki1_1_BonBon and leaves the shot active and moving.
					If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) > 0 Then
						If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
							If ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) >= ch_Jiki1_1_Px + 30 And ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) <= ch_Jiki1_1_Px + 70 Then 
								If ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) >= ch_Jiki1_1_Py + 20 And ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) <= ch_Jiki1_1_Py + 40 Then 
									ch_Jiki1_1_BonBon = 1
								End If
							End If
						End If
					End If
					
				End If 
			Next
		Next
	End Sub
	
	''' <summary>
	''' Paints each shot group with its own sprite, in the order 24, 29 to 32, 33, then
	''' ch_Teki1_1_MAX, so later groups overlay earlier ones.
	''' </summary>
	Public Sub DrawTeki1_1_V9_Val0_0_0(ByVal CanvasWork As Bitmap) 'Åö ï`âÊÇ∑ÇÈ
		Dim wg As System.Drawing.Graphics
		Dim wMatrix As System.Drawing.Drawing2D.Matrix
		
		If m_Back_No >= 1 And m_Back_No <= 7 Then 'Å§Å®∑
			'SFS5
			For ie0 As Integer = 24 To 24
				For ie1 As Integer = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
					If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
						wMatrix = New System.Drawing.Drawing2D.Matrix
						' The rotation is 180 plus the heading in degrees, turned about the shot
						' centre: a heading of 180 gives 360, the unrotated sprite, and 188 gives
						' 8 degrees of tilt.
						wMatrix.RotateAt(CInt(180 + (ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1)))
						' A fresh Graphics per shot carries that shot's transform and is disposed
						' with its matrix right after the single draw.
						wg = Graphics.FromImage(CanvasWork)
						wg.Transform = wMatrix
						
						' The 60 by 22 source cell is centred on the shot by offsetting half its
						' width and half its height.
						wg.DrawImage(PicSt2_Sfs1_10_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) - 30, ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) - 11), New Size(60, 22)), New Rectangle(New Point(0, 0), New Size(60, 22)), GraphicsUnit.Pixel)
						wg.Dispose()
						wMatrix.Dispose()
					End If
				Next
			Next
			
			
			'SFS4
			For ie0 As Integer = 29 To 32 'SFS4
				For ie1 As Integer = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
					If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
						wMatrix = New System.Drawing.Drawing2D.Matrix
						wMatrix.RotateAt(CInt(180 + (ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1)))
						wg = Graphics.FromImage(CanvasWork)
						wg.Transform = wMatrix
						
						If ie0 >= 29 And ie0 <= 32 Then 'SFS4
							' 52 by 22 cell, centred on the shot the same way.
							wg.DrawImage(PicSt2_Sfs4_5_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) - 26, ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) - 11), New Size(52, 22)), New Rectangle(New Point(0, 0), New Size(52, 22)), GraphicsUnit.Pixel)
						End If
						wg.Dispose()
						wMatrix.Dispose()
					End If
				Next
			Next
			
			'SFS2
			For ie0 As Integer = 33 To 33 'SFS2
				For ie1 As Integer = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
					If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
						wMatrix = New System.Drawing.Drawing2D.Matrix
						wMatrix.RotateAt(CInt(180 + (ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1)))
						wg = Graphics.FromImage(CanvasWork)
						wg.Transform = wMatrix
						
						If ie0 = 33 Then 'SFS2
							wg.DrawImage(PicSt2_Sfs2_8_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) - 31, ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) - 13), New Size(62, 26)), New Rectangle(New Point(0, 0), New Size(62, 26)), GraphicsUnit.Pixel)
						End If
						wg.Dispose()
						wMatrix.Dispose()
					End If
				Next
			Next
			
			'FBS2
			For ie0 As Integer = ch_Teki1_1_MAX To ch_Teki1_1_MAX 'FBS2
				For ie1 As Integer = 0 To ch_Teki1_1_V9_Val0_0_0_MAX
					If ch_Teki1_1_V9_Val0_0_0_active(ie0, ie1) = 1 Then
						wMatrix = New System.Drawing.Drawing2D.Matrix
						wMatrix.RotateAt(CInt(180 + (ch_Teki1_1_V9_Val0_0_0_dr(ie0, ie1) * 180 / Math.PI)), New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1), ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1)))
						wg = Graphics.FromImage(CanvasWork)
						wg.Transform = wMatrix
						
						' 48 by 44 cell, centred the same way.
						wg.DrawImage(PicSt2_Fbs2_0_Val00.Image, New Rectangle(New Point(ch_Teki1_1_V9_Val0_0_0_x(ie0, ie1) - 24, ch_Teki1_1_V9_Val0_0_0_y(ie0, ie1) - 22), New Size(48, 44)), New Rectangle(New Point(0, 0), New Size(48, 44)), GraphicsUnit.Pixel)
						wg.Dispose()
						wMatrix.Dispose()
						
					End If
				Next
			Next
		End If
	End Sub
	
	''' <summary>
	''' Parks every Val1 slot of every enemy at the off-screen point (3830, 355) with zero speed and
	''' inactive, and clears each enemy's volley counter, so the first Set call starts at count 1.
	''' </summary>
	Public Sub InitTeki1_1_V9_Val1_0_0() 'Åöèâä˙âªÇ∑ÇÈ
		For ie0 As Integer = 0 To ch_Teki1_1_MAX
			For ie1 As Integer = 0 To ch_Teki1_1_V9_Val1_0_0_MAX
				ch_Teki1_1_V9_Val1_0_0_x(ie0, ie1) = 3830
				ch_Teki1_1_V9_Val1_0_0_y(ie0, ie1) = 355
				ch_Teki1_1_V9_Val1_0_0_dx(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_dy(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_dr(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_acnt(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_stf(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_bonbon(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(ie0, ie1) = 0
				ch_Teki1_1_V9_Val1_0_0_active(ie0, ie1) = 0
			Next
			ch_Teki1_1_V9_Val1_0_0_cnt(ie0) = 0
		Next
	End Sub
	
	
	''' <summary>
	''' Mirror of the Val0 firing for enemies 29 to 33: it uses the same pivots and radii, but half
	''' the turn angle is subtracted from PI, so the muzzle swings the other way.
	''' </summary>
	Public Sub PutTeki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer) 'Åöîçêpç∑ÇÈ
		If ch_Teki1_1_V9_Val1_0_0_active(Kazu0, Kazu1) = 0 Then
			
			If m_Back_No >= 1 And m_Back_No <= 7 Then 'Å§ÇR
				
				If Kazu0 >= 29 And Kazu0 <= 32 Then
					' With ch_Teki1_1_Rtk1_2 at 20, the heading here is 170 degrees, against 190
					' in the Val0 family.
					ch_Teki1_1_V9_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 166 - 33 - 10 - 82 - 32 - 441 + 520 + (520 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					ch_Teki1_1_V9_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 24 - 1 - 67 + 30 - 14 - 16 + 50 + (520 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					
					ch_Teki1_1_V9_Val1_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val1_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
				
				If Kazu0 = 33 Then
					ch_Teki1_1_V9_Val1_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 80 - 125 - 66 - 125 - 271 + 350 + (350 * Math.Cos(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					ch_Teki1_1_V9_Val1_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 45 + 70 - 25 + 74 - 24 + 35 + (350 * Math.Sin(Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180))
					
					ch_Teki1_1_V9_Val1_0_0_dx(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val1_0_0_dy(Kazu0, Kazu1) = 16
					ch_Teki1_1_V9_Val1_0_0_dr(Kazu0, Kazu1) = Math.PI - 0.5 * ch_Teki1_1_Rtk1_2(Kazu0) * Math.PI / 180
				End If
				
			End If
			
			' Resets the timers and flags and marks the slot live, even when no branch above
			' matched.
			ch_Teki1_1_V9_Val1_0_0_drt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val1_0_0_acnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val1_0_0_stf(Kazu0, Kazu1) = 1
			ch_Teki1_1_V9_Val1_0_0_bonbon(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val1_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
			ch_Teki1_1_V9_Val1_0_0_active(Kazu0, Kazu1) = 1
		End If
	End Sub
	Public Sub Set_Put1_Teki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V9_Val1_0_0(Kazu0, ie1)
		End If
	End Sub
	''' <summary>
	''' Same volley timing as the Val0 version: counts 5 to 100 arm slot ie1 in nine 20-slot groups.
	''' </summary>
	Public Sub Set_Put3_Teki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer, ByVal ie1 As Integer)
		If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 5 + 5 * ie1 Then
			PutTeki1_1_V9_Val1_0_0(Kazu0, ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 20 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 40 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 60 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 80 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 100 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 120 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 140 + ie1)
			PutTeki1_1_V9_Val1_0_0(Kazu0, 160 + ie1)
		End If
	End Sub
	''' <summary>
	''' Only enemies 29 to 33 drive this family, on the same 200-count cycle as the Val0 family.
	''' </summary>
	Public Sub SetTeki1_1_V9_Val1_0_0(ByVal Kazu0 As Integer)
		If m_Back_No >= 1 And m_Back_No <= 7 Then
			If (Kazu0 >= 29 And Kazu0 <= 32) Or (Kazu0 = 33) Then
				ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) += 1
				For ie1 As Integer = 0 To 19
					Set_Put3_Teki1_1_V9_Val1_0_0(Kazu0, ie1)
				Next
				If ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) >= 200 Then
					ch_Teki1_1_V9_Val1_0_0_cnt(Kazu0) = 0
				End If
			End If
		End If
	End Sub
	''' <summary>
	''' Same heading hold and 300-step timer wrap as the Val0 helper, applied to the Val1 arrays.
	''' </summary>
	Public Sub MovePtnTeki1_1_V9_Val1_0_0_n28_32(ByVal ie0 As Integer, ByVal ie1 As Integer, ByVal Suuji1 As Integer)
		If ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) >= 1 And ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) <= 300 Then
			ch_Teki1_1_V9_Val1_0_0_dr(ie0, ie1) = Suuji1 * Math.PI / 180
		End If
		If ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) >= 301 Then
			ch_Teki1_1_V9_Val1_0_0_drt(ie0, ie1) = 0
		End If
	End Sub
	
	
End Class
