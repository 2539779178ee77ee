''' <summary>Each context-menu job, clicked through the form's own items.</summary>
Public Class MenuTests

    ''' <summary>
    ''' Clicks each of the seven background items in turn. After every click, m_Back_No must equal
    ''' that item's number, and the check marks must show only the clicked item.
    ''' </summary>
    <Fact>
    Public Sub BackItemsPickTheBackgroundAndUncheckTheOthers()
        Using f = StartForm()
            ' The clock is fixed at 300 before any click, so the closing PaintedPixels check on
            ' DisplayBack0_0_0 runs at a known game time.
            SetValue(f, "m_GameTime", 300)
            For n = 1 To 7
                ClickItem(f, "BackNo" & n & "ToolStripMenuItem")
                Assert.Equal(n, GetValue(f, "m_Back_No"))
                For other = 1 To 7
                    ' other = n is a Boolean. For n = 3 it expects True only for BackNo3 and False
                    ' for the six other items.
                    Assert.Equal(other = n, Checked(f, "BackNo" & other & "ToolStripMenuItem"))
                Next
            Next
            ' Runs after the loop, so the last choice, background 7, is the one in effect.
            Assert.NotEqual(0, PaintedPixels(f, "DisplayBack0_0_0"))
        End Using
    End Sub

    ''' <summary>
    ''' Clicking the same item twice must toggle m_Score_On from 1 back to 0. DisplayScore1_1_1 must
    ''' paint pixels only while it is 1.
    ''' </summary>
    <Fact>
    Public Sub ScoreItemHidesAndShowsTheScore()
        Using f = StartForm()
            SetValue(f, "m_Back_No", 1)
            SetValue(f, "m_GameTime", 300)
            ClickItem(f, "ScoreToolStripMenuItem")
            Assert.Equal(1, GetValue(f, "m_Score_On"))
            Assert.NotEqual(0, PaintedPixels(f, "DisplayScore1_1_1"))
            ClickItem(f, "ScoreToolStripMenuItem")
            Assert.Equal(0, GetValue(f, "m_Score_On"))
            Assert.Equal(0, PaintedPixels(f, "DisplayScore1_1_1"))
        End Using
    End Sub

    <Fact>
    Public Sub StaffRollKazarigataItemSwitchesTheShipArt()
        Using f = StartForm()
            ' The art is captured once, before any click, so both PaintedPixels calls compare
            ' against the same image.
            Dim art = GetValue(f, "PicKz_Stf_1_0").Image
            ClickItem(f, "StaffRollKazarigataToolStripMenuItem")
            Assert.Equal(1, GetValue(f, "m_Kz_Staff_Roll_On"))
            Assert.NotEqual(0, PaintedPixels(f, "Draw_Kz_Stf1_0", art))
            ClickItem(f, "StaffRollKazarigataToolStripMenuItem")
            Assert.Equal(0, GetValue(f, "m_Kz_Staff_Roll_On"))
            Assert.Equal(0, PaintedPixels(f, "Draw_Kz_Stf1_0", art))
        End Using
    End Sub

    ''' <summary>
    ''' Runs once per auto-play item. Each case starts from a fresh form.
    ''' </summary>
    <Theory>
    <InlineData("AutoPlay1ToolStripMenuItem")>
    <InlineData("AutoPlay2ToolStripMenuItem")>
    <InlineData("AutoPlay3ToolStripMenuItem")>
    Public Sub AutoPlayItemsMoveTheShipAndOffStopsIt(item As String)
        Using f = StartForm()
            SetValue(f, "m_Back_No", 1)
            SetValue(f, "m_GameTime", 269)
            ClickItem(f, item)
            ' The start position is read after the item is clicked, so only the 40 ticks below can
            ' move the ship.
            Dim start As New Point(GetValue(f, "ch_Jiki1_1_Px"), GetValue(f, "ch_Jiki1_1_Py"))
            Tick(f, 40)
            Dim moved As New Point(GetValue(f, "ch_Jiki1_1_Px"), GetValue(f, "ch_Jiki1_1_Py"))
            ' Only Y is required to change. X may stay the same.
            Assert.NotEqual(start.Y, moved.Y)
            ClickItem(f, "AutoPlayOffToolStripMenuItem")
            Assert.Equal(0, GetValue(f, "m_AutoPlay_On"))
            Assert.False(Checked(f, item))
            ' After auto-play is switched off, another 40 ticks must leave both X and Y exactly
            ' where they were. Point equality compares both.
            Tick(f, 40)
            Assert.Equal(moved, New Point(GetValue(f, "ch_Jiki1_1_Px"), GetValue(f, "ch_Jiki1_1_Py")))
        End Using
    End Sub

    <Fact>
    Public Sub VersionNoOpensTheVersionWindow()
        Using f = StartForm()
            ClickItem(f, "VersionNoToolStripMenuItem")
            ' Single throws unless exactly one Version1 form is open.
            Dim window = Application.OpenForms.OfType(Of Version1)().Single()
            Assert.True(window.Visible)
            Dim version = Reflection.CustomAttributeExtensions.GetCustomAttribute(Of Reflection.AssemblyInformationalVersionAttribute)(GetType(Form1).Assembly)
            ' The expected text comes from the informational version attribute of Form1's
            ' assembly. It is compared with the first control of the window.
            Assert.Equal("Version " & version.InformationalVersion, window.Controls(0).Text)
            ' The window is closed here because disposing f does not close it.
            window.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TimerItemsSetTheInterval()
        Using f = StartForm()
            ' Two interval items are clicked in a row: the last click decides Interval, and the
            ' earlier item loses its check mark.
            ClickItem(f, "Timer15ToolStripMenuItem")
            ClickItem(f, "Timer100ToolStripMenuItem")
            Assert.Equal(100, DirectCast(GetValue(f, "Timer1"), Timer).Interval)
            Assert.False(Checked(f, "Timer15ToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub PlayerItemsSetTheLives()
        Using f = StartForm()
            ClickItem(f, "JikiSuu3ToolStripMenuItem")
            Assert.Equal(3, GetValue(f, "m_Jiki_Suu"))
        End Using
    End Sub

    <Fact>
    Public Sub MousePlayOffAndOnStopAndStartTheShipFollowingTheMouse()
        Using f = StartForm()
            ClickItem(f, "MousePlayOffToolStripMenuItem")
            MoveMouse(f, 400, 300)
            ' With mouse play off, moving to (400, 300) must not put the ship at X = 310.
            Assert.NotEqual(400 - 90, GetValue(f, "ch_Jiki1_1_Px"))
            ClickItem(f, "MousePlayOnToolStripMenuItem")
            Assert.False(Checked(f, "MousePlayOffToolStripMenuItem"))
            MoveMouse(f, 400, 300)
            ' With mouse play on, the ship sits at the mouse position less 90 in X and 20 in Y:
            ' 400 − 90 = 310 and 300 − 20 = 280.
            Assert.Equal(400 - 90, GetValue(f, "ch_Jiki1_1_Px"))
            Assert.Equal(300 - 20, GetValue(f, "ch_Jiki1_1_Py"))
        End Using
    End Sub

    <Fact>
    Public Sub TitleBarItemsSetTheBorder()
        Using f = StartForm()
            ClickItem(f, "TitleBarOnToolStripMenuItem")
            Assert.Equal(FormBorderStyle.Sizable, f.FormBorderStyle)
            ClickItem(f, "TitleBarOffToolStripMenuItem")
            Assert.Equal(FormBorderStyle.None, f.FormBorderStyle)
            Assert.False(Checked(f, "TitleBarOnToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub OptionItemsFollowTheirCheckMarks()
        Using f = StartForm()
            ' Each pair holds an item name and the field it drives. The first click must set the
            ' field to 1 and the second to 0, so the test relies on each field starting at 0.
            For Each pair In {({"GageToolStripMenuItem", "m_Gage_On"}), ({"JikiSuuGageToolStripMenuItem", "m_Jiki_Suu_Gage_On"}),
                              ({"JikiTenmetuToolStripMenuItem", "Tenmetu"}), ({"ShotToolStripMenuItem", "ch_Jiki1_1_Shot1_1_Py_Ft"})}
                ClickItem(f, pair(0))
                Assert.Equal(1, GetValue(f, pair(1)))
                ClickItem(f, pair(0))
                Assert.Equal(0, GetValue(f, pair(1)))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub StopPausesAndResumesTimer1()
        Using f = StartForm()
            ' The timer reference is taken once, so both assertions check the same Timer object.
            Dim timer1 = DirectCast(GetValue(f, "Timer1"), Timer)
            ClickItem(f, "StopToolStripMenuItem")
            Assert.False(timer1.Enabled)
            ClickItem(f, "StopToolStripMenuItem")
            Assert.True(timer1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub JikiTypeItemsPickTheShip()
        Using f = StartForm()
            ClickItem(f, "JikiType3ToolStripMenuItem")
            Assert.Equal(3, GetValue(f, "m_Jiki_No"))
            ClickItem(f, "JikiType2ToolStripMenuItem")
            Assert.Equal(2, GetValue(f, "m_Jiki_No"))
            ' Choosing type 2 must remove the check mark from type 3.
            Assert.False(Checked(f, "JikiType3ToolStripMenuItem"))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheForm()
        ' No Using here, because the click itself must leave f disposed, and that is what the
        ' assertion checks.
        Dim f = StartForm()
        ClickItem(f, "ExitToolStripMenuItem")
        Assert.True(f.IsDisposed)
    End Sub

End Class
