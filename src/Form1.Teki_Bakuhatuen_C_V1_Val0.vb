' Runs two effects per enemy, each kept in parallel arrays indexed by enemy i and slot k: an
' explosion particle burst and a stream of enemy shots. Each Init method clears its arrays. Each
' Move method advances every active slot once per call and frees slots that leave the screen
' margins. DisplayTeki1_1_Bakuhatuen1_1_0 draws the burst onto a bitmap the caller supplies, with
' spawning and shrinking both timed by the enemy's ch_Teki1_1_BonBon_Cnt. Shots are scheduled by
' SetTeki1_1_C_V1_Val0_0_0 through SetPtn5 and PutTeki1_1_C_V1_Val0_0_0, steered and moved in
' MoveTeki1_1_C_V1_Val0_0_0, and set ch_Jiki1_1_BonBon when one lands inside the player's hit box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns every particle slot of every enemy to the parked coordinates, zero velocity and
    ''' inactive, so the move method treats all of them as free to spawn.
    ''' </summary>
    Public Sub InitTeki1_1_Bakuhatuen1_1_0()
        Dim i, k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ' These parked values are the same ones the out-of-bounds branch of the move
                ' method assigns, and both lie outside its margins.
                ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) = -2550
                ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) = -3550
                ch_Teki1_1_Bakuhatuen1_1_0_dx(i, k) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_dy(i, k) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, k) = 0
                ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 0
            Next k
            ch_Teki1_1_Bakuhatuen1_1_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Spawns and moves burst particles; it has to be called once per frame for the burst to
    ''' animate.
    ''' </summary>
    Public Sub MoveTeki1_1_Bakuhatuen1_1_0()
        Dim i, k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                ' Particles spawn only while the enemy's explosion count is 1 to 22. Outside that
                ' window, particles already in flight keep moving until they leave the margins.
                If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                    ' Only a free slot of a live enemy is refilled. A particle culled during the
                    ' window is relaunched from the enemy on the next call, so the burst stays
                    ' full for the whole window.
                    If ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 0 And ch_Teki1_1_Active(i) = 1 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) = ch_Teki1_1_Px(i) + 15
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) = ch_Teki1_1_Py(i) + 15
                        ' Each velocity is the difference of two random draws, so particles
                        ' scatter in both directions along each axis. The +1 and −1 shift the x
                        ' and y ranges.
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, k) = Rnd.Next(ch_Teki1_1_Bakuhatuen1_1_0_MAX) - Rnd.Next(12) + 1
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, k) = Rnd.Next(24) - Rnd.Next(24) - 1
                        ch_Teki1_1_Bakuhatuen1_1_0_bonbon(i, k) = 0
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 1
                    End If
                End If
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 1 Then
                    ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) += ch_Teki1_1_Bakuhatuen1_1_0_dx(i, k)
                    ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) += ch_Teki1_1_Bakuhatuen1_1_0_dy(i, k)
                    ' Zero speed is replaced only after the move. A particle spawned with dx or dy
                    ' of 0 stands still on that axis for one call, then moves 20 per call
                    ' (positive x, negative y), so it always leaves the margins eventually and
                    ' frees its slot.
                    If ch_Teki1_1_Bakuhatuen1_1_0_dx(i, k) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dx(i, k) = 20
                    End If
                    If ch_Teki1_1_Bakuhatuen1_1_0_dy(i, k) = 0 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_dy(i, k) = -20
                    End If
                    ' The margins are 100 px beyond a B1280 by B720 area. Once a particle is
                    ' outside them, its slot is parked and free to respawn.
                    If ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) >= B1280 + 100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) <= -100 Or ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) >= B720 + 100 Then
                        ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) = -2550
                        ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) = -3550
                        ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 0
                    End If
                End If
            Next k
        Next i
    End Sub
    ''' <summary>
    ''' Draws active particles only; their positions come from MoveTeki1_1_Bakuhatuen1_1_0, so this
    ''' method should run after it in a frame.
    ''' </summary>
    Public Sub DisplayTeki1_1_Bakuhatuen1_1_0(ByVal CanvasWork As Bitmap)
        Dim i, k As Integer
        ' The Graphics object is disposed at End Using, but the bitmap stays owned by the caller.
        Using g As Graphics = Graphics.FromImage(CanvasWork)
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_Bakuhatuen1_1_0_MAX
                If ch_Teki1_1_Bakuhatuen1_1_0_active(i, k) = 1 Then
                    If i >= 0 And i <= ch_Teki1_1_MAX Then
                        ' Counts 1 to 11 draw each particle at its full tier size, centred on its
                        ' point.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 1 And ch_Teki1_1_BonBon_Cnt(i) <= 11 Then
                            ' The slot index picks the tier: slots 0–15 draw at 20 px, 16–31 at
                            ' 40, 32–47 at 60 and 48–55 at 80, each from a different 80 px cell of
                            ' the sprite strip. The destination offset is half the size, which
                            ' keeps the image centred.
                            If k >= 0 And k <= 15 Then
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 10, ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 10), New Size(20, 20)), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 16 And k <= 31 Then
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 20, ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 20), New Size(40, 40)), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 32 And k <= 47 Then
                                g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 30, ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 30), New Size(60, 60)), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 48 And k <= 55 Then
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            ' This tier uses ch_Teki1_1_MAX as its lower slot bound and draws the
                            ' 80 px cell from PicZbak5b instead of PicZbak5b_y.
                            If k >= ch_Teki1_1_MAX And k <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 40, ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 40), New Size(80, 80)), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                        End If
                        ' Counts 12 to 22 shrink each tier linearly. With n = count − 12, the 20
                        ' px tier is drawn 20 − 2n wide at offset −10 + n. For example, count 15
                        ' gives n = 3, so size 14 at offset −7, still centred. At count 22 every
                        ' tier reaches size 0.
                        If ch_Teki1_1_BonBon_Cnt(i) >= 12 And ch_Teki1_1_BonBon_Cnt(i) <= 22 Then
                            If k >= 0 And k <= 15 Then
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12), ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 10 + (ch_Teki1_1_BonBon_Cnt(i) - 12)), New Size(20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12), 20 - 2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Rectangle(New Point(80, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 16 And k <= 31 Then
                                ' Larger tiers shrink proportionally faster. The 40 px tier loses
                                ' 4 per count and shifts 2, so it also reaches 0 at count 22.
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 20 + (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 20 + (2 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(40 - (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 40 - (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(160, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 32 And k <= 47 Then
                                g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 30 + (3 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 30 + (3 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(60 - (6 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 60 - (6 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(240, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= 48 And k <= 55 Then
                                g.DrawImage(PicZbak5b_y.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                            If k >= ch_Teki1_1_MAX And k <= ch_Teki1_1_Bakuhatuen1_1_0_MAX Then
                                g.DrawImage(PicZbak5b.Image, New Rectangle(New Point(ch_Teki1_1_Bakuhatuen1_1_0_x(i, k) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), ch_Teki1_1_Bakuhatuen1_1_0_y(i, k) - 40 + (4 * (ch_Teki1_1_BonBon_Cnt(i) - 12))), New Size(80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)), 80 - (8 * (ch_Teki1_1_BonBon_Cnt(i) - 12)))), New Rectangle(New Point(400, 0), New Size(80, 80)), GraphicsUnit.Pixel)
                            End If
                        End If
                    End If
                End If
            Next k
        Next i
        End Using
    End Sub
    ''' <summary>
    ''' Resets every shot slot, including its steering timer, and zeroes each enemy's launch
    ''' counter, so scheduling starts from the beginning.
    ''' </summary>
    Public Sub InitTeki1_1_C_V1_Val0_0_0()
        Dim i, k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                ' These parked coordinates are shared with the reset in the move method when a
                ' shot leaves the screen.
                ch_Teki1_1_C_V1_Val0_0_0_x(i, k) = 3830
                ch_Teki1_1_C_V1_Val0_0_0_y(i, k) = 355
                ch_Teki1_1_C_V1_Val0_0_0_dx(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dy(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_acnt(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_stf(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(i, k) = 0
                ch_Teki1_1_C_V1_Val0_0_0_active(i, k) = 0
            Next k
            ch_Teki1_1_C_V1_Val0_0_0_cnt(i) = 0
        Next i
    End Sub
    ''' <summary>
    ''' Launches shot slot Kazu1 of enemy Kazu0 only if that slot is inactive. A slot still in
    ''' flight is never restarted, so a scheduled launch that finds it busy is dropped.
    ''' </summary>
    Public Sub PutTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal Kazu1 As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 0 Then
            ' Spawn position, speed and heading depend on the enemy group and are set only while
            ' m_Back_No is 1 to 7. The state reset after this block runs whenever the slot was
            ' free.
            If m_Back_No >= 1 And m_Back_No <= 7 Then
                If Kazu0 >= 0 And Kazu0 <= 2 Then
                    ' The shot spawns 15 px from (Px + 20, Py + 20) at 180° plus ch_Teki1_1_Mr1_1
                    ' degrees, and heads the same way. For example, Mr1_1 = 0 gives cos = −1 and
                    ' sin ≈ 0, so it starts at (Px + 5, Py + 20) moving left.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 20 + 15 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 + 15 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ' The move step multiplies dx by cos(dr) and dy by sin(dr). Equal values
                        ' therefore give a speed of 9 px per call along dr. Slots outside 0–19
                        ' keep their earlier speed and heading.
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                End If
                If Kazu0 >= 3 And Kazu0 <= 6 Then
                    ' Enemies 3 to 6 ignore their rotation and always use dr = π, so the spawn
                    ' point is 15 px left of (Px + 20, Py + 20).
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 20 + 15 * Math.Cos((180) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 20 + 15 * Math.Sin((180) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180) * Math.PI / 180)
                    End If
                End If
                If Kazu0 >= 7 And Kazu0 <= 11 Then
                    ' Enemies 7 to 11 use a 25 px radius around (Px + 15, Py + 15) in place of the
                    ' 15 px radius around (Px + 20, Py + 20).
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 25 * Math.Cos((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 25 * Math.Sin((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180 + ch_Teki1_1_Mr1_1(Kazu0)) * Math.PI / 180)
                    End If
                End If
                If Kazu0 >= 12 And Kazu0 <= 17 Then
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) + 15 + 25 * Math.Cos((180) * Math.PI / 180)
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) + 15 + 25 * Math.Sin((180) * Math.PI / 180)
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180) * Math.PI / 180)
                    End If
                End If
                If Kazu0 = 18 Then
                    ' These fixed offsets sum to Px − 242 and Py + 24.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 49 - 70 - 48
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 - 42 + 34 + 32 + 30
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 9
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 9
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180) * Math.PI / 180)
                    End If
                End If
                If Kazu0 = 24 Then
                    ' These offsets sum to Px − 270 and Py + 92 − ch_Teki1_1_Bkf1_1_Hn1_1_MAX.
                    ' This enemy's shots also move faster, at 15 px per call.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 75 - 65 - 48 + 24 - 41 - 65
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 30 + 51 - ch_Teki1_1_Bkf1_1_Hn1_1_MAX + 21 + 31 - 6 + 25
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 15
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180) * Math.PI / 180)
                    End If
                End If
                If Kazu0 = ch_Teki1_1_MAX Then
                    ' These offsets sum to Px − 267 and Py − 71, plus three times each of
                    ' ch_Teki1_1_Rt1_2 and ch_Teki1_1_Rt1_3, so the spawn height follows those two
                    ' values.
                    ch_Teki1_1_C_V1_Val0_0_0_x(Kazu0, Kazu1) = ch_Teki1_1_Px(Kazu0) - 167 - 109 + 136 - 9 - 84 - 34
                    ch_Teki1_1_C_V1_Val0_0_0_y(Kazu0, Kazu1) = ch_Teki1_1_Py(Kazu0) - 114 + 88 - 25 - 67 + 30 - 13 + (3 * ch_Teki1_1_Rt1_2(Kazu0)) + (3 * ch_Teki1_1_Rt1_3(Kazu0)) + 30
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dx(Kazu0, Kazu1) = 15
                        ch_Teki1_1_C_V1_Val0_0_0_dy(Kazu0, Kazu1) = 15
                    End If
                    If Kazu1 >= 0 And Kazu1 <= 19 Then
                        ch_Teki1_1_C_V1_Val0_0_0_dr(Kazu0, Kazu1) = ((180) * Math.PI / 180)
                    End If
                End If
            End If
            ' drt starts at 0, so the move step's first increment lands in the 1–3 window that
            ' sets dr to π for the steered enemies.
            ch_Teki1_1_C_V1_Val0_0_0_drt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_acnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_stf(Kazu0, Kazu1) = 1
            ch_Teki1_1_C_V1_Val0_0_0_bonbon(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_bonbon_cnt(Kazu0, Kazu1) = 0
            ch_Teki1_1_C_V1_Val0_0_0_active(Kazu0, Kazu1) = 1
        End If
    End Sub
    ''' <summary>
    ''' Launches slot i when the enemy's counter equals 4 × i. For example, slot 3 fires at count
    ''' 12.
    ''' </summary>
    Public Sub SetPtn1Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = i + (3 * i) Then
            PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Launches slot i when the enemy's counter equals 5 × i.
    ''' </summary>
    Public Sub SetPtn5Teki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer, ByVal i As Integer)
        If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = (5 * i) Then
            PutTeki1_1_C_V1_Val0_0_0(Kazu0, i)
        End If
    End Sub
    ''' <summary>
    ''' Advances enemy Kazu0's counter once per call and offers all 20 slots. Because the increment
    ''' comes before the checks, they see counts 1 to 95, which match slots 1 to 19, so one slot
    ''' fires every 5 calls.
    ''' </summary>
    Public Sub SetTeki1_1_C_V1_Val0_0_0(ByVal Kazu0 As Integer)
        If m_Back_No >= 1 And m_Back_No <= 7 Then
            ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) += 1
            ' Only enemies 0–18, 24 and ch_Teki1_1_MAX schedule shots here.
            If (Kazu0 >= 0 And Kazu0 <= 18) Or Kazu0 = 24 Or Kazu0 = ch_Teki1_1_MAX Then
                Dim k As Integer
                For k = 0 To 19
                    SetPtn5Teki1_1_C_V1_Val0_0_0(Kazu0, k)
                Next k
                ' At 95, slot 19 has just been offered and the counter restarts, giving a 95-call
                ' cycle.
                If ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) >= 95 Then
                    ch_Teki1_1_C_V1_Val0_0_0_cnt(Kazu0) = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Steers, moves, culls and hit-tests every active shot once per call; frames must keep calling
    ''' it for shots to advance.
    ''' </summary>
    Public Sub MoveTeki1_1_C_V1_Val0_0_0()
        Dim i, k As Integer
        For i = 0 To ch_Teki1_1_MAX
            For k = 0 To ch_Teki1_1_C_V1_Val0_0_0_MAX
                If ch_Teki1_1_C_V1_Val0_0_0_active(i, k) = 1 Then
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        ' Enemy 18's shots weave. drt counts calls: 1–3 holds dr at π, 4–10 turns
                        ' one way by a fixed step, 11–24 turns back for twice as long, and 25–31
                        ' returns, for a net change of zero over calls 4–31.
                        If i = 18 Then
                            ' drt advances even for slots outside 0–19, but only slots 0–19 are
                            ' steered.
                            ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 3 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) = (180) * Math.PI / 180
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 4 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 10 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.020943951023931952
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 11 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 17 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) -= 0.020943951023931952
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 18 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 24 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) -= 0.020943951023931952
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 25 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 31 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.020943951023931952
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 32 Then
                                    ' drt is reset to 3, not 0, so the next call lands at 4 and
                                    ' the weave repeats without forcing dr back to π.
                                    ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) = 3
                                End If
                            End If
                        End If
                        ' Enemy 24's shots curve steadily. After 3 calls at π, dr grows by a fixed
                        ' step each call through drt 400, since both ranges add the same amount.
                        If i = 24 Then
                            ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 3 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) = (180) * Math.PI / 180
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 4 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 13 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.019198621771937627
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 14 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 400 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.019198621771937627
                                End If
                                ' At 401, drt returns to 0, so the next call re-enters the 1–3
                                ' window and snaps dr back to π.
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 401 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) = 0
                                End If
                            End If
                        End If
                        ' This uses the same schedule as enemy 24 but with a smaller step per
                        ' call, so the curve is wider.
                        If i = ch_Teki1_1_MAX Then
                            ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) += 1
                            If k >= 0 And k <= 19 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 1 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 3 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) = (180) * Math.PI / 180
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 4 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 13 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.010471975511965976
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 14 And ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) <= 400 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_dr(i, k) += 0.010471975511965976
                                End If
                                If ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) >= 401 Then
                                    ch_Teki1_1_C_V1_Val0_0_0_drt(i, k) = 0
                                End If
                            End If
                        End If
                    End If
                    ' Movement runs for every active shot whatever m_Back_No is; the steering
                    ' above only changes dr.
                    ch_Teki1_1_C_V1_Val0_0_0_x(i, k) += ch_Teki1_1_C_V1_Val0_0_0_dx(i, k) * Math.Cos(ch_Teki1_1_C_V1_Val0_0_0_dr(i, k))
                    ch_Teki1_1_C_V1_Val0_0_0_y(i, k) += ch_Teki1_1_C_V1_Val0_0_0_dy(i, k) * Math.Sin(ch_Teki1_1_C_V1_Val0_0_0_dr(i, k))
                    ' The margins are 130 px horizontally and 60 px vertically outside the B1280
                    ' by B720 area. A culled shot is parked with its speeds zeroed, and
                    ' PutTeki1_1_C_V1_Val0_0_0 can relaunch it at its next scheduled count.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(i, k) <= 0 - 130 Or ch_Teki1_1_C_V1_Val0_0_0_x(i, k) >= B1280 + 130 Or ch_Teki1_1_C_V1_Val0_0_0_y(i, k) <= 0 - 60 Or ch_Teki1_1_C_V1_Val0_0_0_y(i, k) >= B720 + 60 Then
                        ch_Teki1_1_C_V1_Val0_0_0_x(i, k) = 3830
                        ch_Teki1_1_C_V1_Val0_0_0_y(i, k) = 355
                        ch_Teki1_1_C_V1_Val0_0_0_dx(i, k) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_dy(i, k) = 0
                        ch_Teki1_1_C_V1_Val0_0_0_active(i, k) = 0
                    End If
                    ' A shot hits when its point lies in the player box from Px + 20 to Px + 50
                    ' and Py + 30 to Py + 70. The x > 0 guard skips shots at or left of the
                    ' origin.
                    If ch_Teki1_1_C_V1_Val0_0_0_x(i, k) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            If ch_Teki1_1_C_V1_Val0_0_0_x(i, k) >= ch_Jiki1_1_Px + 20 And ch_Teki1_1_C_V1_Val0_0_0_x(i, k) <= ch_Jiki1_1_Px + 50 Then
                                If ch_Teki1_1_C_V1_Val0_0_0_y(i, k) >= ch_Jiki1_1_Py + 30 And ch_Teki1_1_C_V1_Val0_0_0_y(i, k) <= ch_Jiki1_1_Py + 70 Then
                                    ' Only the player's flag is set; the shot stays active and
                                    ' keeps flying.
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If
                    End If
                End If
            Next k
        Next i
    End Sub
End Class
