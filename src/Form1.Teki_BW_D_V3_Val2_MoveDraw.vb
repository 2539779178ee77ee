' Advances, culls, hit-tests and draws a table of enemy shots indexed by group i and slot j, kept
' in parallel arrays of active flag, position, velocity and heading. The move routine steps each
' active slot along heading dr, steers group 33 through a pattern method while m_Back_No is 1 to
' 7, and retires shots that leave the play area. It then sets ch_Jiki1_1_BonBon when a shot lands
' in the player's hit box. The draw routine reads the same arrays and renders only group 33,
' rotated to its heading.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub MoveTeki1_1_BW_D_V3_Val2_0_0()
        Dim i As Integer, j As Integer

        For i = 0 To ch_Teki1_1_MAX
            For j = 0 To ch_Teki1_1_BW_D_V3_Val2_0_0_MAX
                If ch_Teki1_1_BW_D_V3_Val2_0_0_active(i, j) = 1 Then
                    ' Pattern steering needs m_Back_No from 1 to 7 and group 33; other slots keep
                    ' their current velocity and heading.
                    If m_Back_No >= 1 And m_Back_No <= 7 Then
                        If i = 33 Then
                            ch_Teki1_1_BW_D_V3_Val2_0_0_drt(i, j) += 1
                            ' Slots form three bands of twenty, and each band passes a different
                            ' first argument (40, 32, 48). A slot above 59 gets no pattern call.
                            If (j >= 0 And j <= 19) Then
                                MovePtnTeki1_1_BW_D_V3_Val2_0_0_n56_p2(i, j, 40, 7, 0)
                            End If
                            If (j >= 20 And j <= 39) Then
                                MovePtnTeki1_1_BW_D_V3_Val2_0_0_n56_p2(i, j, 32, 7, 0)
                            End If
                            If (j >= 40 And j <= 59) Then
                                MovePtnTeki1_1_BW_D_V3_Val2_0_0_n56_p2(i, j, 48, 7, 0)
                            End If
                        End If
                    End If

                    ' dx and dy scale cosine and sine separately, so with dx = dy = 4 and dr = 0
                    ' the shot moves 4 right and 0 down.
                    ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) += ch_Teki1_1_BW_D_V3_Val2_0_0_dx(i, j) * Math.Cos(ch_Teki1_1_BW_D_V3_Val2_0_0_dr(i, j))
                    ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) += ch_Teki1_1_BW_D_V3_Val2_0_0_dy(i, j) * Math.Sin(ch_Teki1_1_BW_D_V3_Val2_0_0_dr(i, j))

                    ' The cull bounds are asymmetric: y may reach 600 above the top edge before
                    ' the shot is retired.
                    If ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) <= -60 Or
                        ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) >= 1340 Or
                        ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) <= -600 Or
                        ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) >= 1320 Then
                        ' A retired slot is parked at x 3830 with zero velocity and marked
                        ' inactive, so later move and draw passes skip it.
                        ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) = 3830
                        ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) = 355
                        ch_Teki1_1_BW_D_V3_Val2_0_0_dx(i, j) = 0
                        ch_Teki1_1_BW_D_V3_Val2_0_0_dy(i, j) = 0
                        ch_Teki1_1_BW_D_V3_Val2_0_0_active(i, j) = 0
                    End If

                    If ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) > 0 Then
                        If ch_Jiki1_1_Active = 1 Or ch_Jiki1_1_BonBon = 0 Then
                            ' The hit box spans x from Px+30 to Px+70 and y from Py+20 to Py+40, a
                            ' 40 by 20 area relative to the player position.
                            If ((ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) >= ch_Jiki1_1_Px + 30) And (ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) <= ch_Jiki1_1_Px + 70)) Then
                                If (ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) >= ch_Jiki1_1_Py + 20) And (ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) <= ch_Jiki1_1_Py + 40) Then
                                    ch_Jiki1_1_BonBon = 1
                                End If
                            End If
                        End If

                    End If
                End If
            Next j
        Next i

    End Sub


    Public Sub DrawTeki1_1_BW_D_V3_Val2_0_0(ByVal CanvasWork As Bitmap)
        Dim i As Integer, j As Integer

        If (m_Back_No >= 1 And m_Back_No <= 7) Then
            For i = 33 To 33

                For j = 0 To ch_Teki1_1_BW_D_V3_Val2_0_0_MAX
                    If ch_Teki1_1_BW_D_V3_Val2_0_0_active(i, j) = 1 Then
                        Dim g As Graphics
                        Dim Mtx As New System.Drawing.Drawing2D.Matrix
                        ' Heading goes from radians to degrees plus 180, so dr = π/2 gives 270.
                        ' CInt rounds the angle and pivot to whole numbers.
                        Mtx.RotateAt(CInt(180 + ch_Teki1_1_BW_D_V3_Val2_0_0_dr(i, j) * 180 / Math.PI), New Point(CInt(ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j)), CInt(ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j))))
                        g = Graphics.FromImage(CanvasWork)
                        g.Transform = Mtx
                        If i = 33 Then
                            ' The 62 by 22 source region is centred on (x, y) by the -31 and -11
                            ' offsets, so the rotation turns the sprite about its centre.
                            g.DrawImage(PicSt2_Sfs2_3_Val01.Image,
                                 New Rectangle(New Point(CInt(ch_Teki1_1_BW_D_V3_Val2_0_0_x(i, j) - 31), CInt(ch_Teki1_1_BW_D_V3_Val2_0_0_y(i, j) - 11)), New Size(62, 22)),
                                                     New Rectangle(New Point(0, 0), New Size(62, 22)),
                                                                      GraphicsUnit.Pixel)

                        End If
                        ' A Graphics and a Matrix are created and disposed for every drawn slot.
                        g.Dispose()
                        Mtx.Dispose()

                    End If
                Next j
            Next i
        End If


    End Sub

End Class
