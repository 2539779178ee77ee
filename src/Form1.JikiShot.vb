Option Strict Off
Option Explicit On

Imports System.Math

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

	'--------------------------------------------------------
	' Variables Declarations.
	'--------------------------------------------------------
	
	
	' About the data for the game. --------------------------
	
	
	' About the data of the characters. --------------------------

	' Typical data for Jiki Characters.
	' Typical data for Jiki Shots.
	' Jiki Character Flame 1-1 Laser 1-1 data.
	
	' About Laser's shape.
	
	

	' Typical Data for Teki Characters. --------------------------
	' Typical data for Teki Characters.

	
	'==========================================================
	
	' Shot of the main character. Flame 1, Laser 1.
	Sub PutJiki1_1Shot1_1(ByVal m_Suu As Integer)
		
		' Every launch branch requires stage 1 to 10, game time -201 to 8000 and a free slot.
		' Otherwise the call does nothing.
		If m_Jiki_No = 1 Then
			
			If m_Back_No >= 1 And m_Back_No <= 10 Then
				
				If m_GameTime >= -201 And m_GameTime <= 8000 Then
					
					If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
						
						ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
						' The laser will appear two characters before the current character.

						ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
						' Move down from the normal position
						' because the laser begins from the centor of the character.

						ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
						' ON

						ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
						' Reset the timer.


						' Reset the shot direction.
						ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0.0#


						' Active is the only slot flag this routine checks, so an active slot is
						' not relaunched until movement or a hit clears it.
						ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
						' Laser is Active.
					End If
				End If
			End If
		End If
		
		
		' Pattern2.
		If m_Jiki_No = 2 Then
			
			If m_Back_No >= 1 And m_Back_No <= 10 Then
				
				If m_GameTime >= -201 And m_GameTime <= 8000 Then
					
					If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
						
						If m_Suu >= 0 And m_Suu <= 149 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0.0#
						End If
						
						' For ship 2, slots 150 to 249 start at PI (facing backward) and are
						' turned forward by MovePtnJiki1_1Shot1_1_Dr2_1.
						If m_Suu >= 150 And m_Suu <= 199 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						If m_Suu >= 200 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
						' ON

						ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
						' Reset the timer.

						ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
						' Laser is Active.
					End If
				End If
			End If
		End If
		
		
		' Pattern3.
		If m_Jiki_No = 3 Then
			
			If m_Back_No >= 1 And m_Back_No <= 10 Then
				
				If m_GameTime >= -201 And m_GameTime <= 8000 Then
					
					If ch_Jiki1_1_Shot1_1_Active(m_Suu) = 0 Then
						
						If m_Suu >= 0 And m_Suu <= 49 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = 0.0#
						End If
						
						' For ship 3, only slots 0 to 49 start forward. Slots 50 to 249 start at
						' PI and turn forward through MovePtnJiki1_1Shot1_1_Dr3_1.
						If m_Suu >= 50 And m_Suu <= 99 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						If m_Suu >= 100 And m_Suu <= 149 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						If m_Suu >= 150 And m_Suu <= 199 Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						If m_Suu >= 200 And m_Suu <= ch_Jiki1_1_Shot1_1_MAX Then
							ch_Jiki1_1_Shot1_1_Px(m_Suu) = ch_Jiki1_1_Px + 120 + 8
							' The laser will appear two characters before the current character.

							ch_Jiki1_1_Shot1_1_Py(m_Suu) = ch_Jiki1_1_Py + 30
							' * Normally 10.
							' Move down from the normal position
							' because the laser begins from the centor of the character.

							' Reset the shot direction.
							ch_Jiki1_1_Shot1_1_Dr(m_Suu) = PI
						End If
						
						ch_Jiki1_1_Shot1_1_Stf(m_Suu) = 1
						' ON

						ch_Jiki1_1_Shot1_1_Drt(m_Suu) = 0
						' Reset the timer.

						ch_Jiki1_1_Shot1_1_Active(m_Suu) = 1
						' Laser is Active.
					End If
				End If
			End If
		End If
	End Sub

	Sub Set_Ptn_Jiki1_1Shot1_1_J1(ByVal si As Integer)

		' Py_St is 1 to 97 when checked here, so only si 1 to 48 ever match, and 200 + si stays
		' within ch_Jiki1_1_Shot1_1_MAX. Each match launches one slot in each group of 50.
		If ch_Jiki1_1_Shot1_1_Py_St = (2 * si) Then

			PutJiki1_1Shot1_1(0 + si)
			PutJiki1_1Shot1_1(50 + si)
			PutJiki1_1Shot1_1(100 + si)
			PutJiki1_1Shot1_1(150 + si)
			PutJiki1_1Shot1_1(200 + si)

		End If
	End Sub

	Sub SetJiki1_1Shot1_1_J1()

		If ch_Jiki1_1_Shot1_1_Py_Ft = 1 Then
			If m_Jiki_No = 1 Or m_Jiki_No = 2 Or m_Jiki_No = 3 Then

				' The counter advances before the stage check, so on stages outside 1 to 9 it
				' keeps growing and is not reset here.
				ch_Jiki1_1_Shot1_1_Py_St += 1

				If (m_Back_No >= 1 And m_Back_No <= 9) Or (m_Back_No >= 1 And m_Back_No <= 7) Then

					For si As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX
						Set_Ptn_Jiki1_1Shot1_1_J1(si)
					Next

					' One cycle is 98 calls. A volley fires on every even count from 2 to 96, then
					' the count drops to 0 and the next call makes it 1.
					If ch_Jiki1_1_Shot1_1_Py_St >= 98 Then
						ch_Jiki1_1_Shot1_1_Py_St = 0
					End If

				End If
			End If
		End If
	End Sub

	Sub MovePtnJiki1_1Shot1_1_Scr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

		' Set the horizontal amount of movement.
		ch_Jiki1_1_Shot1_1_Dx(Jst001) = Suuji1
		' Set the vertical amount of movement.
		ch_Jiki1_1_Shot1_1_Dy(Jst001) = Suuji1
	End Sub

	''' <summary>
	''' This replaces the direction each frame instead of adding to it. 356 degrees is the same as
	''' -4, so it aims slightly upward.
	''' </summary>
	Sub MovePtnJiki1_1Shot1_1_Dr1_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

		' Set the direction however.
		ch_Jiki1_1_Shot1_1_Dr(Jst001) = Suuji1 * PI / 180
	End Sub

	''' <summary>
	''' The caller must add 1 to Drt before each call. At Drt 0 nothing turns.
	''' </summary>
	Sub MovePtnJiki1_1Shot1_1_Dr2_1(ByVal Jst001 As Integer, ByVal Suuji1 As Integer)

		' Ten steps of 18 degrees make 180 degrees. A shot launched at PI ends facing 0 (forward)
		' with Suuji1 = 1, and also with -1 (PI - PI).
		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 10 Then
			ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 18) * PI / 180
		End If

		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 11 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
			ch_Jiki1_1_Shot1_1_Dr(Jst001) += (Suuji1 * 1) * PI / 180
		End If

		' No turn is added on the frame Drt reaches 201. After the reset the caller's next
		' increment makes it 1, and the 180-degree fast turn runs again.
		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
			ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
		End If
	End Sub

	Sub MovePtnJiki1_1Shot1_1_Dr3_1(ByVal Jst001 As Integer, ByVal KakuDo1 As Integer, ByVal KakuDo2 As Double, ByVal Hasuu1 As Integer)

		' The fast phase lasts 5 + Hasuu1 frames. With 36 x 5 or 18 x 10 it totals 180 degrees,
		' turning a shot launched at PI to face forward.
		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 1 And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= (5 + Hasuu1) Then
			ch_Jiki1_1_Shot1_1_Dr(Jst001) += KakuDo1 * PI / 180
		End If

		' After the fast phase the shot keeps curving slowly, for example 0.6 degrees per frame
		' over 195 frames is 117 degrees.
		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= (6 + Hasuu1) And ch_Jiki1_1_Shot1_1_Drt(Jst001) <= 200 Then
			ch_Jiki1_1_Shot1_1_Dr(Jst001) += KakuDo2 * PI / 180
		End If

		If ch_Jiki1_1_Shot1_1_Drt(Jst001) >= 201 Then
			ch_Jiki1_1_Shot1_1_Drt(Jst001) = 0
		End If
	End Sub

	Sub MoveJiki1_1Shot1_1()

		' Movement of the shot of the main character.
		For sn As Integer = 0 To ch_Jiki1_1_Shot1_1_MAX

			' If Active flag is 1,
			If ch_Jiki1_1_Shot1_1_Active(sn) = 1 Then

				' Flame 1, Laser 1.

				' Pattern1.
				' ******************************** Scrolling Move Pattern
				If m_Jiki_No = 1 Then
					If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
						' Dx, Dy and the direction only change while ch_Jiki1_1_Shot1_1_No is 0 to
						' 11. Outside that range the last values stay in use.
						MovePtnJiki1_1Shot1_1_Scr1_1(sn, 32)

						' ******************************** Direction Move Pattern
						If sn >= 0 And sn <= 49 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 0)
						End If

						If sn >= 50 And sn <= 99 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 356)
						End If

						If sn >= 100 And sn <= 149 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 4)
						End If

						If sn >= 150 And sn <= 199 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 350)
						End If

						If sn >= 200 And sn <= ch_Jiki1_1_Shot1_1_MAX Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 10)
						End If
					End If
				End If


				' Pattern2.
				' ******************************** Scrolling Move Pattern
				If m_Jiki_No = 2 Then
					If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
						MovePtnJiki1_1Shot1_1_Scr1_1(sn, 34)

						' ******************************** Direction Move Pattern
						If sn >= 0 And sn <= 49 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 0)
						End If

						If sn >= 50 And sn <= 99 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 355)
						End If

						If sn >= 100 And sn <= 149 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 5)
						End If

						If sn >= 150 And sn <= 199 Then
							' Incrementing first makes the first moving frame Drt 1, which starts
							' the fast turn.
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr2_1(sn, 1)
						End If

						If sn >= 200 And sn <= ch_Jiki1_1_Shot1_1_MAX Then
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr2_1(sn, -1)
						End If
					End If
				End If
				
				' Pattern3.
				' ******************************** Scrolling Move Pattern
				If m_Jiki_No = 3 Then
					If ch_Jiki1_1_Shot1_1_No >= 0 And ch_Jiki1_1_Shot1_1_No <= 11 Then
						MovePtnJiki1_1Shot1_1_Scr1_1(sn, 34)
						
						' ******************************** Direction Move Pattern
						If sn >= 0 And sn <= 49 Then
							MovePtnJiki1_1Shot1_1_Dr1_1(sn, 0)
						End If
						
						If sn >= 50 And sn <= 99 Then
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr3_1(sn, 36, 0.6, 0)
						End If
						
						If sn >= 100 And sn <= 149 Then
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr3_1(sn, -36, -0.6, 0)
						End If
						
						If sn >= 150 And sn <= 199 Then
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr3_1(sn, 18, 1.2, 5)
						End If
						
						If sn >= 200 And sn <= ch_Jiki1_1_Shot1_1_MAX Then
							ch_Jiki1_1_Shot1_1_Drt(sn) += 1
							MovePtnJiki1_1Shot1_1_Dr3_1(sn, -18, -1.2, 5)
						End If
					End If
				End If

				' Move the stuff according to the pattern.
				ch_Jiki1_1_Shot1_1_Px(sn) += ch_Jiki1_1_Shot1_1_Dx(sn) * Cos(ch_Jiki1_1_Shot1_1_Dr(sn))

				' Px and Py are Integer, so each step is rounded. Speed 32 at 4 degrees moves 32
				' right and 2 down (31.92 and 2.23). Screen y grows downward, so a positive sine
				' moves the shot down.
				ch_Jiki1_1_Shot1_1_Py(sn) += ch_Jiki1_1_Shot1_1_Dy(sn) * Sin(ch_Jiki1_1_Shot1_1_Dr(sn))

				' If it gets to the end of screen,
				If ch_Jiki1_1_Shot1_1_Px(sn) >= 1288 Or ch_Jiki1_1_Shot1_1_Py(sn) <= -120 Or ch_Jiki1_1_Shot1_1_Py(sn) >= 800 Then
					' Deactivate the thing.
					ch_Jiki1_1_Shot1_1_Px(sn) = -5550
					' Parking far off screen keeps the hit tests below, which still run this
					' frame, from matching any enemy.
					ch_Jiki1_1_Shot1_1_Py(sn) = -5550

					ch_Jiki1_1_Shot1_1_Active(sn) = 0
				End If


				' If it hits characters (Stuff of the enemy which becomes the character in the unvisible world).
				For cg As Integer = 0 To ch_Teki1_1_MAX

					' If the shot get to the character,
					If ch_Teki1_1_Px(cg) <= 580 And ch_Jiki1_1_Shot1_1_Px(sn) + 90 >= ch_Teki1_1_Px(cg) - 10 And ch_Jiki1_1_Shot1_1_Px(sn) <= ch_Teki1_1_Px(cg) + 30 And ch_Jiki1_1_Shot1_1_Py(sn) + 30 >= ch_Teki1_1_Py(cg) And ch_Jiki1_1_Shot1_1_Py(sn) <= ch_Teki1_1_Py(cg) + 30 Then
						' Increase score. (Vulnerable appearance)
						m_Score += 2


						' The loop goes on after a hit, so one shot overlapping several enemies
						' scores 2 for each. Score and shot removal apply to any enemy in range,
						' but only the indexes below set BonBon, some only after a given game
						' time.
						If cg >= 0 And cg <= 12 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If


						If cg >= 13 And cg <= 29 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If


						If cg >= 30 And cg <= 49 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If


						If cg = 53 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If


						If cg = 54 And m_GameTime >= 4500 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If

						If cg = 55 And m_GameTime >= 4600 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If


						If cg = ch_Teki1_1_MAX And m_GameTime >= 3100 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If

						If cg >= 57 And cg <= 245 Then
							' Create the state of bang with bitmap.
							ch_Teki1_1_BonBon(cg) = 1
						End If

						' Deactivate the thing.
						ch_Jiki1_1_Shot1_1_Active(sn) = 0

						' Bang flag is ON.
						ch_Jiki1_1_Shot1_1_Stb(sn, cg) = 1
					End If


					' If the laser get to the character,
					If ch_Teki1_1_Px(cg) <= 1310 And ch_Jiki1_1_Shot1_1_Px(sn) + 30 >= ch_Teki1_1_Px(cg) - 10 And ch_Jiki1_1_Shot1_1_Px(sn) <= ch_Teki1_1_Px(cg) + 30 And ch_Jiki1_1_Shot1_1_Py(sn) + 30 >= ch_Teki1_1_Py(cg) And ch_Jiki1_1_Shot1_1_Py(sn) <= ch_Teki1_1_Py(cg) + 30 Then
						' This test reaches enemies up to x 1310 and uses a 30-wide shot box. It
						' only sets the bang flag and neither scores nor removes the shot. Stb
						' must be at least (ch_Jiki1_1_Shot1_1_MAX, ch_Teki1_1_MAX) in size.
						ch_Jiki1_1_Shot1_1_Stb(sn, cg) = 1
					End If

				Next
			End If
		Next
	End Sub

End Class
