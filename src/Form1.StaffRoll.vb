Partial Public Class Form1
    Inherits Form

    '----------------------------------------------------
    '   部分表示：若手スタッフロール
    '----------------------------------------------------
    Public Sub DrawStaffRoll1_1_1(CanvasWork As Bitmap)
        ' The staff roll and the closing captions only run while m_Back_No is 1 through 7. For any
        ' other value this method draws nothing and leaves the scroll position untouched.
        If (m_Back_No >= 1) And (m_Back_No <= 7) Then
            ' The reset happens on the single frame just before the scroll window opens, so it
            ' needs m_GameTime to take the exact value 10699. If that frame is never seen, the
            ' roll starts from whatever position was left over.
            If m_GameTime = 10699 Then
                ' The roll moves one pixel per frame, so a start at 820 brings the title to y 320,
                ' the lower edge of the jitter band, after 500 frames (m_GameTime 11200).
                ch_StaffRoll1_1_Px = 390
                ' Py is the one baseline shared by all thirteen credit lines. Each line is drawn
                ' at Py plus 160 times its index, so after this reset the first line sits at y 820
                ' and the thirteenth at 820 + 1920 = 2740.
                ch_StaffRoll1_1_Py = 820
                ' Dx and Dy are cleared on the same reset frame. The scroll below does not read
                ' them: it moves Py by a fixed 1 per frame and leaves Px as it is.
                ch_StaffRoll1_1_Dx = 0
                ch_StaffRoll1_1_Dy = 0
            End If
            ' The window spans 4301 frames and Py falls by 1 in each, ending at 820 - 4301 =
            ' -3481. The last line leaves the band at m_GameTime 13280, so for the rest of the
            ' window every line keeps scrolling upward above y 160.
            If (m_GameTime >= 10700) And (m_GameTime <= 15000) Then

                'ギャラリー表示
                Dim r1 As New Random()

                '自機１
                If m_Jiki_No = 1 Then
                    ' The ship image is drawn onto CanvasWork before the text, so the credit lines
                    ' are painted over it.
                    Draw_Kz_Stf1_0(CanvasWork, PicKz_Stf_1_0.Image)

                    ' Each call creates a new font and brush in this block and disposes them
                    ' before the block ends, so nothing carries over between frames. All thirteen
                    ' credit lines use fnt1. If the "Geneva" family is not installed,
                    ' System.Drawing.Font falls back to a default family, which can change the
                    ' text width.
                    Dim fnt1 As New Font("Geneva", 11, FontStyle.Bold)
                    Dim fnt2 As New Font("Geneva", 12, FontStyle.Bold)
                    ' The three ship blocks differ only in the ship image and the brush colour
                    ' (yellow, orange-red, cyan). Any change to the text, offsets or bands has to
                    ' be repeated in all three.
                    Dim sb As New SolidBrush(Color.Yellow)

                    '１行目
                    If (ch_StaffRoll1_1_Py >= 160) And (ch_StaffRoll1_1_Py <= 320) Then
                        ' r1.Next(10) - r1.Next(10) gives -9..+9 on each axis. 0 is the most
                        ' likely result (10 of 100 pairs) and ±9 the rarest (1 of 100 each).
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + r1.Next(10) - r1.Next(10))
                        ' A Graphics is opened on CanvasWork for this one DrawString and disposed
                        ' right after. The caller keeps ownership of the bitmap, and no Graphics
                        ' outlives the line it draws.
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        ' DrawString with a Point puts the top-left corner of the text layout at
                        ' pt. In this branch that corner lands within 9 pixels of y 160..320 on
                        ' each axis, and the offsets change on every frame, which makes the line
                        ' shake.
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' In the steady branch the text is drawn at the exact scroll position and
                        ' r1 is not used. Random offsets are therefore only drawn for a line whose
                        ' own band holds Py. A line whose position is off the bitmap is still
                        ' drawn, and GDI+ clips it away.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '２行目
                    If (ch_StaffRoll1_1_Py >= 0) And (ch_StaffRoll1_1_Py <= 160) Then
                        ' Worked example: at m_GameTime 11500, Py is 11520 - 11500 = 20. That
                        ' falls in 0..160, so this second line jitters around y 180, while the
                        ' first line is drawn steady at y 20.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 160 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' Py at any frame of the window is 11520 - m_GameTime. At the first frame,
                        ' m_GameTime 10700, this line is drawn steady at y 820 + 160 = 980.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '３行目
                    If (ch_StaffRoll1_1_Py >= -160) And (ch_StaffRoll1_1_Py <= 0) Then
                        ' The bands share their end values. At Py 0 (m_GameTime 11520), Py is
                        ' within both this band and the second line's, so the second line jitters
                        ' near y 160 and this third line near y 320 on the same frame.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 320 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '４行目
                    If (ch_StaffRoll1_1_Py >= -320) And (ch_StaffRoll1_1_Py <= -160) Then
                        ' This fourth line jitters from Py -160 to -320, which is m_GameTime 11680
                        ' to 11840. Its drawn y, Py + 480, stays between 320 and 160 over that
                        ' span.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 480 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '５行目
                    If (ch_StaffRoll1_1_Py >= -480) And (ch_StaffRoll1_1_Py <= -320) Then
                        ' In general, the line at zero-based index k jitters for m_GameTime 11200
                        ' + 160k through 11360 + 160k. This fifth line (k 4) therefore shakes from
                        ' 11840 to 12000.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 640 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '６行目
                    If (ch_StaffRoll1_1_Py >= -640) And (ch_StaffRoll1_1_Py <= -480) Then
                        ' The band for each line is its offset minus 320 up to its offset minus
                        ' 160, here -640..-480 for offset 800. Changing an offset without moving
                        ' the band by the same amount would make the line shake outside y
                        ' 160..320.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 800 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '７行目
                    If (ch_StaffRoll1_1_Py >= -800) And (ch_StaffRoll1_1_Py <= -640) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 960 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '８行目
                    If (ch_StaffRoll1_1_Py >= -960) And (ch_StaffRoll1_1_Py <= -800) Then
                        ' This eighth line (k 7) jitters for m_GameTime 12320 through 12480, with
                        ' Py going from -800 to -960 and its y from 320 to 160.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1120 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '９行目
                    If (ch_StaffRoll1_1_Py >= -1120) And (ch_StaffRoll1_1_Py <= -960) Then
                        ' This line's band, Py -1120..-960, lines up with y 160..320 only while
                        ' B1280 keeps the 160-per-line spacing used by the other lines.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + B1280 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' The steady draw of this ninth line also adds B1280, not a fixed number.
                        ' Its resting position and its jitter position therefore move together if
                        ' that value changes, while the band test above stays tied to the fixed Py
                        ' limits.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + B1280)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１０行目
                    If (ch_StaffRoll1_1_Py >= -1280) And (ch_StaffRoll1_1_Py <= -1120) Then
                        ' This tenth line uses the fixed offset 1440 rather than anything derived
                        ' from B1280. Its distance from the eighth line (offset 1120) is 320
                        ' whatever B1280 holds.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1440 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１１行目
                    If (ch_StaffRoll1_1_Py >= -1440) And (ch_StaffRoll1_1_Py <= -1280) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1600 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１２行目
                    If (ch_StaffRoll1_1_Py >= -1600) And (ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1760 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１３行目
                    If (ch_StaffRoll1_1_Py >= -1760) And (ch_StaffRoll1_1_Py <= -1600) Then
                        ' The thirteenth line (k 12) shakes from m_GameTime 13120 to 13280. At
                        ' 13280, Py is -1760 and the line is at y 160, which is the last jittered
                        ' frame of the whole roll.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1920 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' After its band, this last line keeps rising steadily. At the final frame
                        ' of the window, m_GameTime 15000, Py is -3480, so it is drawn at y -3480
                        ' + 1920 = -1560.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    ' The fonts and the brush are released only after all thirteen lines are
                    ' drawn. Any added credit line has to go above these calls, since drawing with
                    ' a disposed font or brush fails.
                    fnt1.Dispose()
                    fnt2.Dispose()
                    sb.Dispose()
                End If
                '自機２
                If m_Jiki_No = 2 Then
                    ' Ship 2 uses the same draw order, with its ship image first and the
                    ' orange-red text over it.
                    Draw_Kz_Stf2_0(CanvasWork, PicKz_Stf_2_0.Image)

                    ' The ship blocks are separate If statements, not ElseIf. Each one opens and
                    ' disposes its own fonts and brush, so this block shares no drawing objects
                    ' with the ship 1 block.
                    Dim fnt1 As New Font("Geneva", 11, FontStyle.Bold)
                    Dim fnt2 As New Font("Geneva", 12, FontStyle.Bold)
                    Dim sb As New SolidBrush(Color.OrangeRed)

                    '１行目
                    If (ch_StaffRoll1_1_Py >= 160) And (ch_StaffRoll1_1_Py <= 320) Then
                        ' r1 is the single Random created for this call and shared by all ship
                        ' blocks. Each jittered line takes four values from it, x then y, with
                        ' each axis offset being r1.Next(10) minus r1.Next(10).
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '２行目
                    If (ch_StaffRoll1_1_Py >= 0) And (ch_StaffRoll1_1_Py <= 160) Then
                        ' Same worked example as ship 1: at m_GameTime 11500 this second line is
                        ' drawn within 9 pixels of (390, 180) in orange-red.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 160 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '３行目
                    If (ch_StaffRoll1_1_Py >= -160) And (ch_StaffRoll1_1_Py <= 0) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 320 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '４行目
                    If (ch_StaffRoll1_1_Py >= -320) And (ch_StaffRoll1_1_Py <= -160) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 480 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '５行目
                    If (ch_StaffRoll1_1_Py >= -480) And (ch_StaffRoll1_1_Py <= -320) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 640 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '６行目
                    If (ch_StaffRoll1_1_Py >= -640) And (ch_StaffRoll1_1_Py <= -480) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 800 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '７行目
                    If (ch_StaffRoll1_1_Py >= -800) And (ch_StaffRoll1_1_Py <= -640) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 960 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '８行目
                    If (ch_StaffRoll1_1_Py >= -960) And (ch_StaffRoll1_1_Py <= -800) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1120 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '９行目
                    If (ch_StaffRoll1_1_Py >= -1120) And (ch_StaffRoll1_1_Py <= -960) Then
                        ' As in ship 1, this ninth line is the only one whose jitter position
                        ' depends on B1280, while its band -1120..-960 is fixed.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + B1280 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + B1280)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１０行目
                    If (ch_StaffRoll1_1_Py >= -1280) And (ch_StaffRoll1_1_Py <= -1120) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1440 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１１行目
                    If (ch_StaffRoll1_1_Py >= -1440) And (ch_StaffRoll1_1_Py <= -1280) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1600 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１２行目
                    If (ch_StaffRoll1_1_Py >= -1600) And (ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1760 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１３行目
                    If (ch_StaffRoll1_1_Py >= -1760) And (ch_StaffRoll1_1_Py <= -1600) Then
                        ' This last line shakes for the same frames as in ship 1, 13120 to 13280,
                        ' because the band test depends only on Py.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1920 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    ' The release happens at the end of the ship 2 block, after its last
                    ' DrawString. The Px and Py update further down does not depend on which block
                    ' ran.
                    fnt1.Dispose()
                    fnt2.Dispose()
                    sb.Dispose()
                End If
                '自機３
                If m_Jiki_No = 3 Then
                    ' Ship 3 uses the same draw order, with its ship image first and the cyan text
                    ' over it.
                    Draw_Kz_Stf3_0(CanvasWork, PicKz_Stf_3_0.Image)

                    ' The ship 3 block builds its fonts from scratch, just like the other two
                    ' blocks. The text only looks the same across ships as long as these
                    ' constructor arguments match theirs.
                    Dim fnt1 As New Font("Geneva", 11, FontStyle.Bold)
                    Dim fnt2 As New Font("Geneva", 12, FontStyle.Bold)
                    ' The brush colour is the only difference in text styling between the three
                    ' blocks.
                    Dim sb As New SolidBrush(Color.Cyan)

                    '１行目
                    If (ch_StaffRoll1_1_Py >= 160) And (ch_StaffRoll1_1_Py <= 320) Then
                        ' At m_GameTime 11200, Py is 320, the top value of this band. The title
                        ' jitters around (390, 320) for the next 161 frames until Py reaches 160.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("STAFF ROLL", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '２行目
                    If (ch_StaffRoll1_1_Py >= 0) And (ch_StaffRoll1_1_Py <= 160) Then
                        ' Before m_GameTime 11200, Py is above 320, so none of the thirteen bands
                        ' holds it and every line, including this one, is drawn steady.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 160 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 160)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Programing   H. Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '３行目
                    If (ch_StaffRoll1_1_Py >= -160) And (ch_StaffRoll1_1_Py <= 0) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 320 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 320)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("CG   Hiroshi Nakazawa", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '４行目
                    If (ch_StaffRoll1_1_Py >= -320) And (ch_StaffRoll1_1_Py <= -160) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 480 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 480)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("BGM  Kazuna Echo", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '５行目
                    If (ch_StaffRoll1_1_Py >= -480) And (ch_StaffRoll1_1_Py <= -320) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 640 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 640)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Produce  Kazunori Beam", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '６行目
                    If (ch_StaffRoll1_1_Py >= -640) And (ch_StaffRoll1_1_Py <= -480) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 800 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 800)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Text  Momiji", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '７行目
                    If (ch_StaffRoll1_1_Py >= -800) And (ch_StaffRoll1_1_Py <= -640) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 960 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 960)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Test Play   Sora Flash", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '８行目
                    If (ch_StaffRoll1_1_Py >= -960) And (ch_StaffRoll1_1_Py <= -800) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1120 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1120)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH ARCADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '９行目
                    If (ch_StaffRoll1_1_Py >= -1120) And (ch_StaffRoll1_1_Py <= -960) Then
                        ' The jitter draw of this ninth line adds B1280 in the same place as ship
                        ' 1 and ship 2, so all three ships show this line at the same position.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + B1280 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' The steady draw likewise adds B1280, keeping this line's resting and
                        ' jittered positions on the same baseline.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + B1280)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH SHOOTERS", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１０行目
                    If (ch_StaffRoll1_1_Py >= -1280) And (ch_StaffRoll1_1_Py <= -1120) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1440 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1440)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Hp  SKYFINCH BEAT PARADE", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１１行目
                    If (ch_StaffRoll1_1_Py >= -1440) And (ch_StaffRoll1_1_Py <= -1280) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1600 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1600)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Blog  SKYFINCH NOTES", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１２行目
                    If (ch_StaffRoll1_1_Py >= -1600) And (ch_StaffRoll1_1_Py <= -1440) Then
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1760 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1760)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("Ci-en  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    '１３行目
                    If (ch_StaffRoll1_1_Py >= -1760) And (ch_StaffRoll1_1_Py <= -1600) Then
                        ' On the last jittered frame, m_GameTime 13280, Py is -1760 and this line
                        ' lands within 9 pixels of y 160. After that, r1 is no longer used for the
                        ' rest of the window.
                        Dim pt As New Point(ch_StaffRoll1_1_Px + r1.Next(10) - r1.Next(10), ch_StaffRoll1_1_Py + 1920 + r1.Next(10) - r1.Next(10))
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    Else
                        ' From m_GameTime 13281 on, every line, including this one, takes the
                        ' steady branch and keeps rising by 1 pixel per frame.
                        Dim pt As New Point(ch_StaffRoll1_1_Px, ch_StaffRoll1_1_Py + 1920)
                        Dim g As Graphics = Graphics.FromImage(CanvasWork)
                        g.DrawString("(c)2025  SKYFINCH", fnt1, sb, pt)
                        g.Dispose()
                    End If
                    ' The fonts and brush are released here as in the other blocks. After this,
                    ' control falls through to the shared position update that runs for every ship
                    ' number.
                    fnt1.Dispose()
                    fnt2.Dispose()
                    sb.Dispose()
                End If
                ' The horizontal position is left unchanged, so the roll moves only vertically.
                ch_StaffRoll1_1_Px += 0
                ' The decrement comes after all drawing, so the first frame of the window draws at
                ' Py 820 and the last at Py -3480. It also runs when no ship block matched,
                ' keeping the timing tied to m_GameTime alone.
                ch_StaffRoll1_1_Py -= 1
            End If
            ' From m_GameTime 15001 to 17590 this method draws nothing. The three captions follow
            ' in 200-frame windows, with 10-frame gaps between them (17791..17800 and
            ' 18001..18010) where no caption is drawn. In each call the last argument is the frame
            ' just before that window opens.
            If (m_GameTime >= 17591) And (m_GameTime <= 17790) Then Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGOA00.Image, 17590)
            ' The second caption opens ten frames after the first one closes; its last argument,
            ' 17800, is again the frame before its window.
            If (m_GameTime >= 17801) And (m_GameTime <= 18000) Then Draw_2DTextCg1_1_1(CanvasWork, PicTx1_CGCA00.Image, 17800)
            ' The third caption closes at 18210, and after that this method draws nothing for any
            ' later m_GameTime.
            If (m_GameTime >= 18011) And (m_GameTime <= 18210) Then Draw_2DTextCg1_1_1(CanvasWork, PicTx1_GoodLuck00.Image, 18010)
        End If
    End Sub

End Class
