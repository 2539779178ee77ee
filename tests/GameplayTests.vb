''' <summary>Each gameplay job, driven as a player does: keys, mouse and Timer1 ticks.</summary>
Public Class GameplayTests

    ''' <summary>
    ''' Rank does not matter: Cast walks every element of an Integer array, and any slot equal to 1
    ''' makes the result True.
    ''' </summary>
    Private Shared Function Active(f As Form1, name As String) As Boolean
        Return DirectCast(GetValue(f, name), Array).Cast(Of Integer)().Any(Function(v) v = 1)
    End Function

    ''' <summary>
    ''' Only stage, clock and the live ship's position are set; anything else keeps whatever earlier
    ''' steps left.
    ''' </summary>
    Private Shared Sub StartStage(f As Form1, time As Integer, shipX As Integer, shipY As Integer)
        SetValue(f, "m_Back_No", 1)
        SetValue(f, "m_GameTime", time)
        SetValue(f, "ch_Jiki1_1_Px", shipX)
        SetValue(f, "ch_Jiki1_1_Py", shipY)
        SetValue(f, "ch_Jiki1_1_Active", 1)
    End Sub

    <Fact>
    Public Sub StageFlowRunsFromTheOpeningThroughStageOneAndBack()
        Using f = StartForm()
            Tick(f)
            ' One tick from startup stays in the opening, stage 0, whose screen must draw
            ' something.
            Assert.Equal(0, GetValue(f, "m_Back_No"))
            Assert.NotEqual(0, PaintedPixels(f, "DisplayOp_Cg1_1_1"))

            SetValue(f, "m_Score_p2", 700)
            SetValue(f, "m_GameTime", -802)
            ' With the clock at -802 one tick is expected to enter stage 1 at clock 199 and copy
            ' the score of 700 into the high score; two ticks later the score is cleared.
            Tick(f)
            Assert.Equal(1, GetValue(f, "m_Back_No"))
            Assert.Equal(199, GetValue(f, "m_GameTime"))
            Assert.Equal(700, GetValue(f, "m_HiScore_p2"))
            Tick(f, 2)
            Assert.Equal(0, GetValue(f, "m_Score_p2"))

            SetValue(f, "m_GameTime", 600)
            Tick(f)
            ' Clock 600 should bring in enemy 0, and clock 6099 enemy 56.
            Assert.Equal(1, DirectCast(GetValue(f, "ch_Teki1_1_Active"), Integer())(0))
            SetValue(f, "m_GameTime", 6099)
            Tick(f)
            Assert.Equal(1, DirectCast(GetValue(f, "ch_Teki1_1_Active"), Integer())(56))

            SetValue(f, "m_GameTime", 10600)
            CallSub(f, "MoveBack0_0_0")
            SetValue(f, "m_GameTime", 10601)
            CallSub(f, "MoveBack0_0_0")
            ' Two background moves at clocks 10600 and 10601 should leave its x at -1.
            Assert.Equal(-1, GetValue(f, "ch_Back0_0_0_Px"))

            SetValue(f, "m_GameTime", 10698)
            Tick(f, 2)
            Assert.Equal(819, GetValue(f, "ch_StaffRoll1_1_Py"))
            SetValue(f, "ch_StaffRoll1_1_Py", 520)
            ' Each pair is a clock value and the sub expected to paint at that time; the clock is
            ' set without ticking, so only the sub's own reading of m_GameTime decides what it
            ' draws.
            For Each phase In {(400, "DisplayGameStart1_1_1"), (600, "DisplayStageNo1_1_1"), (5900, "DisplayGameWarning1_1_1"),
                               (7850, "DisplayGameClear1_1_1"), (8100, "DisplayThankYou1_1_1"), (8600, "Draw_Score_Ranking"),
                               (9300, "DisplayText_CdCg01"), (10300, "DisplayText_CdCg01"), (11000, "DrawStaffRoll1_1_1"), (17700, "DrawStaffRoll1_1_1")}
                SetValue(f, "m_GameTime", phase.Item1)
                Assert.True(PaintedPixels(f, phase.Item2) > 0, phase.ToString())
            Next

            SetValue(f, "m_GameTime", 18229)
            Tick(f)
            ' One tick at 18229 should return to the opening with the clock reset to -1600.
            Assert.Equal(0, GetValue(f, "m_Back_No"))
            Assert.Equal(-1600, GetValue(f, "m_GameTime"))

            StartStage(f, 5000, 100, 300)
            ' From the middle of stage 1 this menu item is also expected to reset to the opening
            ' at -1600.
            ClickItem(f, "GameStart2StageToolStripMenuItem")
            Assert.Equal(0, GetValue(f, "m_Back_No"))
            Assert.Equal(-1600, GetValue(f, "m_GameTime"))
        End Using
    End Sub

    <Fact>
    Public Sub ShipSelectFollowsKeysAndClicks()
        Using f = StartForm()
            ' One colour per ship, so a sampled pixel identifies which ship is selected.
            Dim colours = {Color.Red, Color.Lime, Color.Blue}
            For n = 0 To 2
                DirectCast(GetValue(f, "PicJikiSelect1_" & n), PictureBox).Image = Flat(colours(n))
                DirectCast(GetValue(f, "PicJiki0" & (n + 1)), PictureBox).Image = Flat(colours(n))
            Next
            SetValue(f, "m_GameTime", -1000)
            ' Each key changes the ship number at once: from 1, Right gives 2, Up 3, Left 1, Down
            ' wraps to 3, and X, Z, C pick 2, 1, 3 directly.
            For Each choice In {(Keys.Right, 2), (Keys.Up, 3), (Keys.Left, 1), (Keys.Down, 3), (Keys.X, 2), (Keys.Z, 1), (Keys.C, 3)}
                Press(f, choice.Item1)
                Assert.Equal(choice.Item2, GetValue(f, "m_Jiki_No"))
                Tick(f)
                ' After a tick the selection screen's centre pixel must show the chosen ship's
                ' picture.
                Assert.Equal(colours(choice.Item2 - 1).ToArgb(), DirectCast(f.BackgroundImage, Bitmap).GetPixel(640, 360).ToArgb())
                Dim ship = Render(f, "DisplayJiki1_1_1")
                ' The ship sprite is expected to cover (Px+60, Py+30).
                Assert.Equal(colours(choice.Item2 - 1).ToArgb(), ship.GetPixel(GetValue(f, "ch_Jiki1_1_Px") + 60, GetValue(f, "ch_Jiki1_1_Py") + 30).ToArgb())
            Next
            For Each n In {1, 2, 3, 1}
                ' Each click advances the ship number, wrapping from 3 back to 1.
                CallSub(f, "OnClick", EventArgs.Empty)
                Assert.Equal(n, GetValue(f, "m_Jiki_No"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub ArrowKeysFlyTheShipInsideTheFieldAndTheMouseLeadsIt()
        Using f = StartForm()
            StartStage(f, 300, 400, 300)
            Press(f, Keys.Right)
            Tick(f)
            ' One tick moves 20 px (400 to 420); 30 more would reach 1020, so 800 shows the
            ' right-edge limit.
            Assert.Equal(420, GetValue(f, "ch_Jiki1_1_Px"))
            Tick(f, 30)
            Assert.Equal(800, GetValue(f, "ch_Jiki1_1_Px"))
            Release(f, Keys.Right)
            Press(f, Keys.Up)
            Tick(f, 30)
            ' From y 300, thirty ticks upward stop at the top edge, 0.
            Assert.Equal(0, GetValue(f, "ch_Jiki1_1_Py"))
            Release(f, Keys.Up)
            Press(f, Keys.Left)
            Press(f, Keys.Down)
            Tick(f, 60)
            ' Sixty ticks left and down end in the corner at (0, 670).
            Assert.Equal(New Point(0, 670), New Point(GetValue(f, "ch_Jiki1_1_Px"), GetValue(f, "ch_Jiki1_1_Py")))

            MoveMouse(f, 500, 400)
            ' A pointer at (500, 400) is expected to place the ship at (410, 380), that is 90 px
            ' left of and 20 px above the pointer.
            Assert.Equal(New Point(410, 380), New Point(GetValue(f, "ch_Jiki1_1_Px"), GetValue(f, "ch_Jiki1_1_Py")))
        End Using
    End Sub

    <Fact>
    Public Sub ShotsDestroyAnEnemyThatScoresAndDropsItemsThatSpeedTheShipUp()
        Using f = StartForm()
            StartStage(f, 1000, 100, 100)
            CallSub(f, "PutTeki1_1p", 5, 450, 160, 0, 0)
            Press(f, Keys.Space)
            Dim debris = False
            For i = 1 To 60
                Tick(f)
                ' Debris is gathered over every tick, since the explosion effect may be gone
                ' before the loop ends.
                debris = debris Or Active(f, "ch_Teki1_1_Bakuhatuen1_1_0_active")
            Next
            Release(f, Keys.Space)
            Assert.Equal(0, DirectCast(GetValue(f, "ch_Teki1_1_Active"), Integer())(5))
            Assert.True(debris)
            Assert.True(GetValue(f, "m_Score_p1") > 0)
            Assert.Equal(0, GetValue(f, "m_Score_p2"))
            Assert.True(Active(f, "ch_Item1_1_Active"))
            ' These arrays are read again after later ticks, so they show current values only
            ' while Form1 keeps the same array objects.
            Dim contact = DirectCast(GetValue(f, "ch_Item1_1_Active2"), Integer(,))
            Dim itemX = DirectCast(GetValue(f, "ch_Item1_1_x"), Integer(,))
            Dim itemY = DirectCast(GetValue(f, "ch_Item1_1_y"), Integer(,))
            Dim held As Integer() = Nothing
            For i = 1 To 80
                Tick(f)
                ' On the first tick item 0 of enemy 5 touches the ship, its position is kept and
                ' must stay put one tick later.
                If held Is Nothing AndAlso contact(5, 0) = 1 Then
                    held = {itemX(5, 0), itemY(5, 0)}
                    Tick(f)
                    Assert.Equal(held, {itemX(5, 0), itemY(5, 0)})
                End If
            Next
            Assert.NotNull(held)
            Assert.True(GetValue(f, "m_Itemusuu") > 0)
            Assert.True(GetValue(f, "ch_Item1_1_Jiki1_1_Speed") > 0)

            StartStage(f, 4700, 100, 100)
            CallSub(f, "PutTeki1_1p", 55, 450, 160, 0, 0)
            Press(f, Keys.Space)
            Dim exploded = False
            For i = 1 To 60
                Tick(f)
                ' Enemy 55, placed at clock 4700, is checked through its BonBon flag.
                exploded = exploded Or DirectCast(GetValue(f, "ch_Teki1_1_BonBon"), Integer())(55) = 1
            Next
            Assert.True(exploded)
        End Using
    End Sub

    <Fact>
    Public Sub ShotKeysClickAndMenuStartAndStopFire()
        Using f = StartForm()
            StartStage(f, 1000, 100, 100)
            Press(f, Keys.N)
            ' N turns automatic fire on and M turns it off; each click flips it.
            Assert.Equal(1, GetValue(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
            Tick(f, 3)
            Assert.True(Active(f, "ch_Jiki1_1_Shot1_1_Active"))
            Press(f, Keys.M)
            Assert.Equal(0, GetValue(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
            CallSub(f, "OnClick", EventArgs.Empty)
            Assert.Equal(1, GetValue(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
            CallSub(f, "OnClick", EventArgs.Empty)
            Assert.Equal(0, GetValue(f, "ch_Jiki1_1_Shot1_1_Py_Ft"))
        End Using
    End Sub

    <Fact>
    Public Sub AnEnemyBulletStartsTheHitCountdownThatExplodesTheShipAndCostsALife()
        Using f = StartForm()
            StartStage(f, 1000, 200, 280)
            CallSub(f, "PutTeki1_1p", 5, 700, 300, 0, 0)
            For i = 1 To 100
                Tick(f)
                ' The loop stops on the first tick the bullet sets the hit flag, while the life
                ' count is still 10.
                If GetValue(f, "ch_Jiki1_1_BonBon") = 1 Then Exit For
            Next
            Assert.Equal(1, GetValue(f, "ch_Jiki1_1_BonBon"))
            Assert.Equal(10, GetValue(f, "m_Jiki_Suu"))
            ' Twelve ticks later the blade circle draws and the ship's explosion is active; ten
            ' more take one life.
            Tick(f, 12)
            Assert.True(PaintedPixels(f, "DisplayJiki1_1_BladeCircle1_1_1") > 0)
            Assert.True(Active(f, "ch_Jiki1_1_Bakuhatuen1_1_0_active"))
            Tick(f, 10)
            Assert.Equal(9, GetValue(f, "m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub AnEnemyTouchingTheShipHitsItUnlessInvincibleAndTheLastLifeEndsInGameOver()
        Using f = StartForm()
            StartStage(f, 1000, 300, 300)
            ' O makes the ship invincible: touching enemy 5 still sets BonBon, but BonBon_Cnt
            ' stays 0, so no countdown starts.
            Press(f, Keys.O)
            CallSub(f, "PutTeki1_1p", 5, 320, 310, 0, 0)
            Tick(f, 5)
            Assert.Equal(1, GetValue(f, "ch_Jiki1_1_BonBon"))
            Assert.Equal(0, GetValue(f, "ch_Jiki1_1_BonBon_Cnt"))
            Press(f, Keys.P)
            SetValue(f, "m_Jiki_Suu", 1)
            ' With invincibility off (P) and one life left, 25 ticks should reach game over, state
            ' 2; 185 more restore play with 10 lives.
            Tick(f, 25)
            Assert.Equal(2, GetValue(f, "ch_Jiki1_1_Active"))
            Assert.True(PaintedPixels(f, "DisplayGameOver1_1_1") > 0)
            Tick(f, 185)
            Assert.Equal(1, GetValue(f, "ch_Jiki1_1_Active"))
            Assert.Equal(10, GetValue(f, "m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub FunctionKeysAndLettersSetTheDisplayPauseAndBackground()
        Using f = StartForm()
            ' In each pair the first key sets the flag to 0 and the second to 1.
            For Each pair In {(Keys.F1, Keys.F2, "m_Gage_On"), (Keys.F3, Keys.F4, "m_Jiki_Suu_Gage_On"), (Keys.F5, Keys.F6, "m_Score_On"), (Keys.F9, Keys.F10, "Tenmetu")}
                Press(f, pair.Item1)
                Assert.Equal(0, GetValue(f, pair.Item3))
                Press(f, pair.Item2)
                Assert.Equal(1, GetValue(f, pair.Item3))
            Next
            SetValue(f, "m_GameTime", 300)
            Assert.True(PaintedPixels(f, "Draw_Gage1_1_1") > 0)
            Press(f, Keys.F1)
            ' After F1 the gauge sub paints nothing.
            Assert.Equal(0, PaintedPixels(f, "Draw_Gage1_1_1"))
            Press(f, Keys.W)
            Assert.Equal(0, GetValue(f, "D2_1D"))
            Press(f, Keys.Q)
            Assert.Equal(1, GetValue(f, "D2_1D"))
            CallSub(f, "OnDoubleClick", EventArgs.Empty)
            ' Double-click clears Tenmetu, which F10 set to 1.
            Assert.Equal(0, GetValue(f, "Tenmetu"))
            Press(f, Keys.F11)
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
            Press(f, Keys.F12)
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)

            Dim timer1 = DirectCast(GetValue(f, "Timer1"), Timer)
            Press(f, Keys.S)
            ' S stops Timer1 and A starts it again.
            Assert.False(timer1.Enabled)
            Press(f, Keys.A)
            Assert.True(timer1.Enabled)

            Press(f, Keys.L)
            ' L leaves stage 0 alone, goes from 6 to 7 and wraps from 7 to 1.
            Assert.Equal(0, GetValue(f, "m_Back_No"))
            SetValue(f, "m_Back_No", 6)
            Press(f, Keys.L)
            Assert.Equal(7, GetValue(f, "m_Back_No"))
            CallSub(f, "SetTeki1_1_V18_108_En_Val2_0_0", 56)
            Assert.Equal(1, DirectCast(GetValue(f, "ch_Teki1_1_V18_108_En_Val2_0_0_cnt"), Integer())(56))
            Press(f, Keys.L)
            Assert.Equal(1, GetValue(f, "m_Back_No"))

            Press(f, Keys.Escape)
            ' Escape closes and disposes the form; the later Dispose from Using is harmless.
            Assert.True(f.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub MusicChangesAtItsTicksWithTheShippedFiles()
        Using f = StartForm()
            Tick(f, 3)
            ' From -1600, three ticks give -1597: one clock step per tick.
            Assert.Equal(-1597, GetValue(f, "m_GameTime"))
            For Each change In {(203, 1), (9603, 2), (14603, 3)}
                ' Starting two steps before each change and ticking twice lands exactly on the
                ' tick where that music begins; the file must exist relative to the folder set by
                ' StartForm.
                StartStage(f, change.Item1 - 2, 100, 300)
                Tick(f, 2)
                Assert.Equal(change.Item1, GetValue(f, "m_GameTime"))
                Assert.True(IO.File.Exists("sound/SoundBgm02_" & change.Item2 & ".wav"))
            Next
        End Using
    End Sub

End Class
