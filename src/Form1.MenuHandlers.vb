Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Speed group. Checked is read as it stands when Click runs, so Timer1.Interval changes only
    ''' if the click leaves this entry checked. If the click unchecks it, Interval keeps its
    ''' previous value, the other entries are still cleared, and the group can end with nothing
    ''' checked. A smaller interval means faster play: 15 ms gives about 66 ticks a second, while
    ''' 100 ms gives 10.
    ''' </summary>
    Private Sub Timer15ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer15ToolStripMenuItem.Click
        ' The literal 15 is the only link between this entry and the timer speed. Nothing here
        ' reads the menu text, so if the entry's label or name is changed, this number has to be
        ' changed with it or the mark will show one speed while the timer runs at another.
        If Timer15ToolStripMenuItem.Checked Then Timer1.Interval = 15
        ' The group stays exclusive only because each handler clears every other entry by name.
        ' There are fifteen entries, from 5 to 100. An entry added to the menu must be cleared
        ' here and in every sibling handler, or two speeds can show as checked.
        Timer5ToolStripMenuItem.Checked = False
        ' Within this handler the order of these clears has no effect on the result. Each line
        ' only sets one sibling's mark to False, and the entry that was clicked is the one name
        ' left out of the list.
        Timer10ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        ' Timer100 is cleared last here, and a click on it runs its own handler, which clears this
        ' entry by the same rule. That is how exclusivity holds in both directions.
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' At 20 ms Timer1 fires about 50 times a second (1000 / 20). As in the 15 ms handler, the
    ''' interval is written only if the click leaves this entry checked. The other fourteen speed
    ''' entries, including 15, are then cleared.
    ''' </summary>
    Private Sub Timer20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer20ToolStripMenuItem.Click
        If Timer20ToolStripMenuItem.Checked Then Timer1.Interval = 20
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' At 25 ms the rate is 1000 / 25 = 40 ticks a second. The fourteen other speed entries, 15 and
    ''' 20 among them, are cleared, and only this entry's mark stays as the click set it.
    ''' </summary>
    Private Sub Timer25ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer25ToolStripMenuItem.Click
        If Timer25ToolStripMenuItem.Checked Then Timer1.Interval = 25
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 30 ms gives about 33.3 ticks a second (1000 / 30). This handler writes only Interval and
    ''' never Enabled, so pausing and resuming belong to the Stop entry alone.
    ''' </summary>
    Private Sub Timer30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer30ToolStripMenuItem.Click
        If Timer30ToolStripMenuItem.Checked Then Timer1.Interval = 30
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 35 ms gives about 28.6 ticks a second (1000 / 35). Stepping from 35 down to 30 raises the
    ''' rate by roughly 4.7 ticks a second.
    ''' </summary>
    Private Sub Timer35ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer35ToolStripMenuItem.Click
        If Timer35ToolStripMenuItem.Checked Then Timer1.Interval = 35
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 40 ms gives 25 ticks a second, half the rate at 20 ms.
    ''' </summary>
    Private Sub Timer40ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer40ToolStripMenuItem.Click
        If Timer40ToolStripMenuItem.Checked Then Timer1.Interval = 40
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 45 ms gives about 22.2 ticks a second (1000 / 45).
    ''' </summary>
    Private Sub Timer45ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer45ToolStripMenuItem.Click
        If Timer45ToolStripMenuItem.Checked Then Timer1.Interval = 45
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 50 ms gives 20 ticks a second. From here the entries step by 10 ms instead of 5, so the ones
    ''' above this are 60, 70, 80, 90 and 100.
    ''' </summary>
    Private Sub Timer50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer50ToolStripMenuItem.Click
        If Timer50ToolStripMenuItem.Checked Then Timer1.Interval = 50
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 60 ms gives about 16.7 ticks a second (1000 / 60).
    ''' </summary>
    Private Sub Timer60ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer60ToolStripMenuItem.Click
        If Timer60ToolStripMenuItem.Checked Then Timer1.Interval = 60
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 70 ms gives about 14.3 ticks a second (1000 / 70).
    ''' </summary>
    Private Sub Timer70ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer70ToolStripMenuItem.Click
        If Timer70ToolStripMenuItem.Checked Then Timer1.Interval = 70
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 80 ms gives 12.5 ticks a second, one quarter of the rate at 20 ms.
    ''' </summary>
    Private Sub Timer80ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer80ToolStripMenuItem.Click
        If Timer80ToolStripMenuItem.Checked Then Timer1.Interval = 80
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' 90 ms gives about 11.1 ticks a second (1000 / 90).
    ''' </summary>
    Private Sub Timer90ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer90ToolStripMenuItem.Click
        If Timer90ToolStripMenuItem.Checked Then Timer1.Interval = 90
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer100ToolStripMenuItem.Checked = False
    End Sub

    Private Sub Timer100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Timer100ToolStripMenuItem.Click
        ' 100 ms is the slowest speed offered: 10 ticks a second, a third of the rate at 30 ms.
        If Timer100ToolStripMenuItem.Checked Then Timer1.Interval = 100
        ' The clear list here runs from 5 through 90 with no entry skipped, because 100 is this
        ' handler's own entry.
        Timer5ToolStripMenuItem.Checked = False
        Timer10ToolStripMenuItem.Checked = False
        Timer15ToolStripMenuItem.Checked = False
        Timer20ToolStripMenuItem.Checked = False
        Timer25ToolStripMenuItem.Checked = False
        Timer30ToolStripMenuItem.Checked = False
        Timer35ToolStripMenuItem.Checked = False
        Timer40ToolStripMenuItem.Checked = False
        Timer45ToolStripMenuItem.Checked = False
        Timer50ToolStripMenuItem.Checked = False
        Timer60ToolStripMenuItem.Checked = False
        Timer70ToolStripMenuItem.Checked = False
        Timer80ToolStripMenuItem.Checked = False
        Timer90ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Lives group. m_Jiki_Suu takes the number in the entry's name, from 1 to 1000. As with speed,
    ''' unchecking the current entry leaves the count unchanged and can leave no entry checked.
    ''' </summary>
    Private Sub JikiSuu1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1ToolStripMenuItem.Click
        ' The count is written only when the click leaves this entry checked. Nothing in this
        ' handler restarts play or applies the new count to a game already under way.
        If JikiSuu1ToolStripMenuItem.Checked Then m_Jiki_Suu = 1
        ' There are twelve lives entries, and each handler clears the other eleven. A new entry
        ' needs a clearing line in all of them.
        JikiSuu2ToolStripMenuItem.Checked = False : JikiSuu3ToolStripMenuItem.Checked = False
        ' Colons put several clears on one line. They run left to right exactly as separate lines
        ' would, so the grouping carries no meaning.
        JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False : JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Entry 2 stores 2 and clears entry 1 together with the ten larger entries, 3 through 1000.
    ''' </summary>
    Private Sub JikiSuu2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu2ToolStripMenuItem.Click
        If JikiSuu2ToolStripMenuItem.Checked Then m_Jiki_Suu = 2
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False : JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 3. The clear list is the group of twelve minus this entry.
    ''' </summary>
    Private Sub JikiSuu3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu3ToolStripMenuItem.Click
        If JikiSuu3ToolStripMenuItem.Checked Then m_Jiki_Suu = 3
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False : JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 4 and clears the other eleven lives entries.
    ''' </summary>
    Private Sub JikiSuu4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu4ToolStripMenuItem.Click
        If JikiSuu4ToolStripMenuItem.Checked Then m_Jiki_Suu = 4
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False : JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 5, the last of the single-step values. The entries after it jump to 10, 20, 30, 40,
    ''' 50, 100 and 1000.
    ''' </summary>
    Private Sub JikiSuu5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu5ToolStripMenuItem.Click
        If JikiSuu5ToolStripMenuItem.Checked Then m_Jiki_Suu = 5
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 10. As everywhere in this group, the stored number and the entry are tied only by
    ''' this literal, so changing one means changing the other.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked Then m_Jiki_Suu = 10
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 20 and clears the other eleven, including 10 and 30 on either side.
    ''' </summary>
    Private Sub JikiSuu20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu20ToolStripMenuItem.Click
        If JikiSuu20ToolStripMenuItem.Checked Then m_Jiki_Suu = 20
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 30. The clear lines differ from the neighbouring handlers only in which name is left
    ''' out.
    ''' </summary>
    Private Sub JikiSuu30ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu30ToolStripMenuItem.Click
        If JikiSuu30ToolStripMenuItem.Checked Then m_Jiki_Suu = 30
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu40ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 40 and clears the other eleven entries.
    ''' </summary>
    Private Sub JikiSuu40ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu40ToolStripMenuItem.Click
        If JikiSuu40ToolStripMenuItem.Checked Then m_Jiki_Suu = 40
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 50 and clears the other eleven entries.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked Then m_Jiki_Suu = 50
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' Stores 100 and clears the other eleven, 1000 among them.
    ''' </summary>
    Private Sub JikiSuu100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu100ToolStripMenuItem.Click
        If JikiSuu100ToolStripMenuItem.Checked Then m_Jiki_Suu = 100
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False : JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu1000ToolStripMenuItem.Checked = False
    End Sub

    Private Sub JikiSuu1000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        ' 1000 is the largest lives count offered, and this handler clears the eleven smaller
        ' ones.
        If JikiSuu1000ToolStripMenuItem.Checked Then m_Jiki_Suu = 1000
        ' Example: with 100 checked, a click on 1000 sets m_Jiki_Suu to 1000 and clears 100. A
        ' second click on 1000 unchecks it and clears the rest again, leaving m_Jiki_Suu at 1000
        ' with no lives entry checked.
        JikiSuu1ToolStripMenuItem.Checked = False : JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False : JikiSuu4ToolStripMenuItem.Checked = False : JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False : JikiSuu20ToolStripMenuItem.Checked = False : JikiSuu30ToolStripMenuItem.Checked = False
        JikiSuu40ToolStripMenuItem.Checked = False : JikiSuu50ToolStripMenuItem.Checked = False : JikiSuu100ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Mouse play is a pair stored as 1 or 0 rather than as a Boolean. Unchecking On clears Off too
    ''' but leaves m_Mouse_Play_On unchanged, so both entries can be unchecked while the flag keeps
    ''' its last value.
    ''' </summary>
    Private Sub MousePlayOnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOnToolStripMenuItem.Click
        If MousePlayOnToolStripMenuItem.Checked Then m_Mouse_Play_On = 1
        ' Only one sibling needs clearing because the pair has two entries. Example: with Off
        ' checked, a click on On sets m_Mouse_Play_On to 1 and clears Off, leaving exactly one
        ' mark.
        MousePlayOffToolStripMenuItem.Checked = False

    End Sub

    Private Sub MousePlayOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MousePlayOffToolStripMenuItem.Click
        ' Same rule as the On entry: 0 is written only when this entry ends up checked.
        If MousePlayOffToolStripMenuItem.Checked Then m_Mouse_Play_On = 0
        ' Example: with On checked, a click on Off writes 0 and clears On. Clicking Off again
        ' unchecks it and writes nothing, so the value stays 0 with neither entry checked.
        MousePlayOnToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Both branches assign, so m_Gage_On always mirrors the check mark: 1 when checked and 0 when
    ''' not. No sibling entries need clearing.
    ''' </summary>
    Private Sub GageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GageToolStripMenuItem.Click
        If GageToolStripMenuItem.Checked Then m_Gage_On = 1
        ' Two single-line Ifs stand in for If/Else. The second test is the negation of the first,
        ' and nothing between them changes Checked, so exactly one assignment runs on every click.
        If Not GageToolStripMenuItem.Checked Then m_Gage_On = 0

    End Sub

    Private Sub JikiSuuGageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuuGageToolStripMenuItem.Click
        ' Mirrors the check mark the same way: m_Jiki_Suu_Gage_On is 1 exactly when the entry is
        ' checked.
        If JikiSuuGageToolStripMenuItem.Checked Then m_Jiki_Suu_Gage_On = 1
        If Not JikiSuuGageToolStripMenuItem.Checked Then m_Jiki_Suu_Gage_On = 0

    End Sub

    Private Sub JikiTenmetuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiTenmetuToolStripMenuItem.Click
        ' Tenmetu follows the check mark, with 1 meaning the ship blinks and 0 meaning it does
        ' not.
        If JikiTenmetuToolStripMenuItem.Checked Then Tenmetu = 1
        If Not JikiTenmetuToolStripMenuItem.Checked Then Tenmetu = 0
    End Sub

    Private Sub ShotToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShotToolStripMenuItem.Click
        ' The flag is written only while m_Jiki_No is at least 1. Below that, the click still
        ' flips the check mark but leaves ch_Jiki1_1_Shot1_1_Py_Ft as it was, so mark and flag can
        ' differ until the next click.
        If ShotToolStripMenuItem.Checked Then If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 1
        ' In a single-line If nested inside another, the inner test runs only when the outer one
        ' holds. So each line writes the flag only when both the mark's state matches and
        ' m_Jiki_No is 1 or more.
        If Not ShotToolStripMenuItem.Checked Then If m_Jiki_No >= 1 Then ch_Jiki1_1_Shot1_1_Py_Ft = 0
    End Sub

    Private Sub StopToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StopToolStripMenuItem.Click
        ' Pause stops Timer1 itself, so no ticks arrive while this entry is checked. Unchecking
        ' enables it again with whatever Interval the speed group last set.
        If StopToolStripMenuItem.Checked Then Timer1.Enabled = False
        ' The speed handlers never write Enabled, so changing speed during a pause cannot resume
        ' play. In this file only this line turns the timer back on.
        If Not StopToolStripMenuItem.Checked Then Timer1.Enabled = True
    End Sub

    Private Sub VersionNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersionNoToolStripMenuItem.Click
        ' Show opens Version1 modeless, so Timer1 keeps ticking behind it unless Stop is checked.
        Version1.Show()
    End Sub

    Private Sub BackNo1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo1ToolStripMenuItem.Click
        ' Background group. m_Back_No is 1 to 7, one value per entry, and each of the seven
        ' handlers clears the other six. Unchecking the current entry keeps the old number.
        If BackNo1ToolStripMenuItem.Checked Then m_Back_No = 1
        ' Entry 1 clears entries 2 to 7. The six clears are spread over three lines with colons,
        ' and their order has no effect.
        BackNo2ToolStripMenuItem.Checked = False : BackNo3ToolStripMenuItem.Checked = False
        BackNo4ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False : BackNo6ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 2 and clears entry 1 and entries 3 through 7.
    ''' </summary>
    Private Sub BackNo2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo2ToolStripMenuItem.Click
        If BackNo2ToolStripMenuItem.Checked Then m_Back_No = 2
        BackNo1ToolStripMenuItem.Checked = False : BackNo3ToolStripMenuItem.Checked = False
        BackNo4ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False : BackNo6ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    Private Sub BackNo3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo3ToolStripMenuItem.Click
        ' Same pattern as entries 1 and 2, with 3 as the stored number.
        If BackNo3ToolStripMenuItem.Checked Then m_Back_No = 3
        BackNo1ToolStripMenuItem.Checked = False : BackNo2ToolStripMenuItem.Checked = False
        BackNo4ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False : BackNo6ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 4 and clears entries 1 to 3 and 5 to 7.
    ''' </summary>
    Private Sub BackNo4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo4ToolStripMenuItem.Click
        If BackNo4ToolStripMenuItem.Checked Then m_Back_No = 4
        BackNo1ToolStripMenuItem.Checked = False : BackNo2ToolStripMenuItem.Checked = False
        BackNo3ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False : BackNo6ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 5 and clears the other six background entries.
    ''' </summary>
    Private Sub BackNo5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo5ToolStripMenuItem.Click
        If BackNo5ToolStripMenuItem.Checked Then m_Back_No = 5
        BackNo1ToolStripMenuItem.Checked = False : BackNo2ToolStripMenuItem.Checked = False
        BackNo3ToolStripMenuItem.Checked = False : BackNo4ToolStripMenuItem.Checked = False : BackNo6ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 6 and clears the other six background entries.
    ''' </summary>
    Private Sub BackNo6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo6ToolStripMenuItem.Click
        If BackNo6ToolStripMenuItem.Checked Then m_Back_No = 6
        BackNo1ToolStripMenuItem.Checked = False : BackNo2ToolStripMenuItem.Checked = False
        BackNo3ToolStripMenuItem.Checked = False : BackNo4ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False
        BackNo7ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Stores 7, the highest background number. Example: with 3 checked, clicking 7 sets m_Back_No
    ''' to 7 and clears 3. Clicking 7 again unchecks it, and m_Back_No stays 7 while no background
    ''' entry shows a mark.
    ''' </summary>
    Private Sub BackNo7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackNo7ToolStripMenuItem.Click
        If BackNo7ToolStripMenuItem.Checked Then m_Back_No = 7
        BackNo1ToolStripMenuItem.Checked = False : BackNo2ToolStripMenuItem.Checked = False
        BackNo3ToolStripMenuItem.Checked = False : BackNo4ToolStripMenuItem.Checked = False : BackNo5ToolStripMenuItem.Checked = False
        BackNo6ToolStripMenuItem.Checked = False

    End Sub
    Private Sub ScoreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ScoreToolStripMenuItem.Click
        ' m_Score_On mirrors the check mark: 1 shows the score and 0 hides it.
        If ScoreToolStripMenuItem.Checked Then m_Score_On = 1
        If Not ScoreToolStripMenuItem.Checked Then m_Score_On = 0
    End Sub

    Private Sub StaffRollKazarigataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StaffRollKazarigataToolStripMenuItem.Click
        ' m_Kz_Staff_Roll_On mirrors the check mark in the same 1 or 0 form.
        If StaffRollKazarigataToolStripMenuItem.Checked Then m_Kz_Staff_Roll_On = 1
        If Not StaffRollKazarigataToolStripMenuItem.Checked Then m_Kz_Staff_Roll_On = 0
    End Sub
    Private Sub AutoPlay1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoPlay1ToolStripMenuItem.Click
        ' Unlike speed, lives and background, unchecking the current auto-play mode writes 0, so a
        ' mode with no entry checked reads as off. Modes are 1 to 3, and 0 means off.
        If AutoPlay1ToolStripMenuItem.Checked Then m_AutoPlay_On = 1
        If Not AutoPlay1ToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        ' Off is cleared along with modes 2 and 3. Example: with mode 2 checked, clicking mode 1
        ' writes 1 and clears 2, 3 and Off. Clicking mode 1 again writes 0 and leaves all four
        ' entries unchecked, so auto-play is off even though the Off entry shows no mark.
        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlay2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoPlay2ToolStripMenuItem.Click
        ' Mode 2 is stored as 2. Unchecking it falls back to 0 rather than to the previous mode.
        If AutoPlay2ToolStripMenuItem.Checked Then m_AutoPlay_On = 2
        If Not AutoPlay2ToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        ' The order of these clears does not matter. All three siblings, Off included, end
        ' unchecked whatever their state before the click.
        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlay3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoPlay3ToolStripMenuItem.Click
        ' Mode 3 follows the same rule: 3 while checked, 0 once unchecked.
        If AutoPlay3ToolStripMenuItem.Checked Then m_AutoPlay_On = 3
        If Not AutoPlay3ToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        ' After this handler runs, at most one of the four auto-play entries is checked: this one,
        ' if the click left it so.
        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlayOffToolStripMenuItem.Checked = False
    End Sub

    Private Sub AutoPlayOffToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoPlayOffToolStripMenuItem.Click
        ' Both branches write 0, so this handler always leaves auto-play off, whether the click
        ' checked or unchecked the Off entry.
        If AutoPlayOffToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        If Not AutoPlayOffToolStripMenuItem.Checked Then m_AutoPlay_On = 0
        ' Off is not a member of the numbered modes, so all three must be cleared here, and each
        ' mode handler clears Off in turn.
        AutoPlay1ToolStripMenuItem.Checked = False
        AutoPlay2ToolStripMenuItem.Checked = False
        AutoPlay3ToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' The attribute makes the debugger step over this cleanup by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally without Catch lets an exception from components.Dispose reach the caller, but
        ' only after the base cleanup has run.
        Try
            ' components stays Nothing when the form owns no container-held components, so the
            ' check avoids calling Dispose on Nothing. When disposing is False, only the base
            ' class runs.
            If disposing AndAlso components IsNot Nothing Then
                ' This branch runs only on the explicit Dispose path, where disposing is True. On
                ' a finalizer path, other managed objects may already have been finalized and must
                ' not be touched.
                components.Dispose()
            End If
        Finally
            ' This sits in Finally so the base form still releases its handle and child controls
            ' even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
