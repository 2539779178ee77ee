Partial Class Form1
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        '
        'Timer20ToolStripMenuItem
        '
        Timer20ToolStripMenuItem.Name = "Timer20ToolStripMenuItem"
        Timer20ToolStripMenuItem.Size = New Size(158, 26)
        Timer20ToolStripMenuItem.Text = "Timer 20"
        '
        'Timer25ToolStripMenuItem
        '
        Timer25ToolStripMenuItem.CheckOnClick = True
        Timer25ToolStripMenuItem.Name = "Timer25ToolStripMenuItem"
        Timer25ToolStripMenuItem.Size = New Size(158, 26)
        Timer25ToolStripMenuItem.Text = "Timer 25"
        '
        'Timer30ToolStripMenuItem
        '
        Timer30ToolStripMenuItem.CheckOnClick = True
        Timer30ToolStripMenuItem.Name = "Timer30ToolStripMenuItem"
        Timer30ToolStripMenuItem.Size = New Size(158, 26)
        Timer30ToolStripMenuItem.Text = "Timer 30"
        '
        'Timer35ToolStripMenuItem
        '
        Timer35ToolStripMenuItem.CheckOnClick = True
        Timer35ToolStripMenuItem.Name = "Timer35ToolStripMenuItem"
        Timer35ToolStripMenuItem.Size = New Size(158, 26)
        Timer35ToolStripMenuItem.Text = "Timer 35"
        '
        'Timer40ToolStripMenuItem
        '
        Timer40ToolStripMenuItem.CheckOnClick = True
        Timer40ToolStripMenuItem.Name = "Timer40ToolStripMenuItem"
        Timer40ToolStripMenuItem.Size = New Size(158, 26)
        Timer40ToolStripMenuItem.Text = "Timer 40"
        '
        'Timer45ToolStripMenuItem
        '
        Timer45ToolStripMenuItem.CheckOnClick = True
        Timer45ToolStripMenuItem.Name = "Timer45ToolStripMenuItem"
        Timer45ToolStripMenuItem.Size = New Size(158, 26)
        Timer45ToolStripMenuItem.Text = "Timer 45"
        '
        'Timer50ToolStripMenuItem
        '
        Timer50ToolStripMenuItem.CheckOnClick = True
        Timer50ToolStripMenuItem.Name = "Timer50ToolStripMenuItem"
        Timer50ToolStripMenuItem.Size = New Size(158, 26)
        Timer50ToolStripMenuItem.Text = "Timer 50"
        '
        'Timer60ToolStripMenuItem
        '
        Timer60ToolStripMenuItem.CheckOnClick = True
        Timer60ToolStripMenuItem.Name = "Timer60ToolStripMenuItem"
        Timer60ToolStripMenuItem.Size = New Size(158, 26)
        Timer60ToolStripMenuItem.Text = "Timer 60"
        '
        'Timer70ToolStripMenuItem
        '
        Timer70ToolStripMenuItem.CheckOnClick = True
        Timer70ToolStripMenuItem.Name = "Timer70ToolStripMenuItem"
        Timer70ToolStripMenuItem.Size = New Size(158, 26)
        Timer70ToolStripMenuItem.Text = "Timer 70"
        '
        'Timer80ToolStripMenuItem
        '
        Timer80ToolStripMenuItem.CheckOnClick = True
        Timer80ToolStripMenuItem.Name = "Timer80ToolStripMenuItem"
        Timer80ToolStripMenuItem.Size = New Size(158, 26)
        Timer80ToolStripMenuItem.Text = "Timer 80"
        '
        'Timer90ToolStripMenuItem
        '
        Timer90ToolStripMenuItem.CheckOnClick = True
        Timer90ToolStripMenuItem.Name = "Timer90ToolStripMenuItem"
        Timer90ToolStripMenuItem.Size = New Size(158, 26)
        Timer90ToolStripMenuItem.Text = "Timer 90"
        '
        'Timer100ToolStripMenuItem
        '
        Timer100ToolStripMenuItem.CheckOnClick = True
        Timer100ToolStripMenuItem.Name = "Timer100ToolStripMenuItem"
        Timer100ToolStripMenuItem.Size = New Size(158, 26)
        Timer100ToolStripMenuItem.Text = "Timer 100"
        '
        'PlayerToolStripMenuItem
        '
        PlayerToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {JikiSuu1ToolStripMenuItem, JikiSuu2ToolStripMenuItem, JikiSuu3ToolStripMenuItem, JikiSuu4ToolStripMenuItem, JikiSuu5ToolStripMenuItem, JikiSuu10ToolStripMenuItem, JikiSuu20ToolStripMenuItem, JikiSuu30ToolStripMenuItem, JikiSuu40ToolStripMenuItem, JikiSuu50ToolStripMenuItem, JikiSuu100ToolStripMenuItem, JikiSuu1000ToolStripMenuItem})
        PlayerToolStripMenuItem.Name = "PlayerToolStripMenuItem"
        PlayerToolStripMenuItem.Size = New Size(210, 24)
        PlayerToolStripMenuItem.Text = "Player"
        '
        'JikiSuu1ToolStripMenuItem
        '
        JikiSuu1ToolStripMenuItem.CheckOnClick = True
        JikiSuu1ToolStripMenuItem.Name = "JikiSuu1ToolStripMenuItem"
        JikiSuu1ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu1ToolStripMenuItem.Text = "Jiki Suu 1"
        '
        'JikiSuu2ToolStripMenuItem
        '
        JikiSuu2ToolStripMenuItem.CheckOnClick = True
        JikiSuu2ToolStripMenuItem.Name = "JikiSuu2ToolStripMenuItem"
        JikiSuu2ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu2ToolStripMenuItem.Text = "Jiki Suu 2"
        '
        'JikiSuu3ToolStripMenuItem
        '
        JikiSuu3ToolStripMenuItem.CheckOnClick = True
        JikiSuu3ToolStripMenuItem.Name = "JikiSuu3ToolStripMenuItem"
        JikiSuu3ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu3ToolStripMenuItem.Text = "Jiki Suu 3"
        '
        'JikiSuu4ToolStripMenuItem
        '
        JikiSuu4ToolStripMenuItem.CheckOnClick = True
        JikiSuu4ToolStripMenuItem.Name = "JikiSuu4ToolStripMenuItem"
        JikiSuu4ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu4ToolStripMenuItem.Text = "Jiki Suu 4"
        '
        'JikiSuu5ToolStripMenuItem
        '
        JikiSuu5ToolStripMenuItem.CheckOnClick = True
        JikiSuu5ToolStripMenuItem.Name = "JikiSuu5ToolStripMenuItem"
        JikiSuu5ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu5ToolStripMenuItem.Text = "Jiki Suu 5"
        '
        'JikiSuu10ToolStripMenuItem
        '
        JikiSuu10ToolStripMenuItem.CheckOnClick = True
        JikiSuu10ToolStripMenuItem.Name = "JikiSuu10ToolStripMenuItem"
        JikiSuu10ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu10ToolStripMenuItem.Text = "Jiki Suu 10"
        '
        'JikiSuu20ToolStripMenuItem
        '
        JikiSuu20ToolStripMenuItem.CheckOnClick = True
        JikiSuu20ToolStripMenuItem.Name = "JikiSuu20ToolStripMenuItem"
        JikiSuu20ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu20ToolStripMenuItem.Text = "Jiki Suu 20"
        '
        'JikiSuu30ToolStripMenuItem
        '
        JikiSuu30ToolStripMenuItem.CheckOnClick = True
        JikiSuu30ToolStripMenuItem.Name = "JikiSuu30ToolStripMenuItem"
        JikiSuu30ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu30ToolStripMenuItem.Text = "Jiki Suu 30"
        '
        'JikiSuu40ToolStripMenuItem
        '
        JikiSuu40ToolStripMenuItem.CheckOnClick = True
        JikiSuu40ToolStripMenuItem.Name = "JikiSuu40ToolStripMenuItem"
        JikiSuu40ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu40ToolStripMenuItem.Text = "Jiki Suu 40"
        '
        'JikiSuu50ToolStripMenuItem
        '
        JikiSuu50ToolStripMenuItem.CheckOnClick = True
        JikiSuu50ToolStripMenuItem.Name = "JikiSuu50ToolStripMenuItem"
        JikiSuu50ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu50ToolStripMenuItem.Text = "Jiki Suu 50"
        '
        'JikiSuu100ToolStripMenuItem
        '
        JikiSuu100ToolStripMenuItem.CheckOnClick = True
        JikiSuu100ToolStripMenuItem.Name = "JikiSuu100ToolStripMenuItem"
        JikiSuu100ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu100ToolStripMenuItem.Text = "Jiki Suu 100"
        '
        'JikiSuu1000ToolStripMenuItem
        '
        JikiSuu1000ToolStripMenuItem.CheckOnClick = True
        JikiSuu1000ToolStripMenuItem.Name = "JikiSuu1000ToolStripMenuItem"
        JikiSuu1000ToolStripMenuItem.Size = New Size(176, 26)
        JikiSuu1000ToolStripMenuItem.Text = "Jiki Suu 1000"
        '
        'MouseToolStripMenuItem
        '
        MouseToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {MousePlayOnToolStripMenuItem, MousePlayOffToolStripMenuItem})
        MouseToolStripMenuItem.Name = "MouseToolStripMenuItem"
        MouseToolStripMenuItem.Size = New Size(210, 24)
        MouseToolStripMenuItem.Text = "Mouse"
        '
        'MousePlayOnToolStripMenuItem
        '
        MousePlayOnToolStripMenuItem.CheckOnClick = True
        MousePlayOnToolStripMenuItem.Name = "MousePlayOnToolStripMenuItem"
        MousePlayOnToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOnToolStripMenuItem.Text = "Mouse Play On"
        '
        'MousePlayOffToolStripMenuItem
        '
        MousePlayOffToolStripMenuItem.CheckOnClick = True
        MousePlayOffToolStripMenuItem.Name = "MousePlayOffToolStripMenuItem"
        MousePlayOffToolStripMenuItem.Size = New Size(191, 26)
        MousePlayOffToolStripMenuItem.Text = "Mouse Play Off"
        '
        'OptionToolStripMenuItem
        '
        OptionToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {ScoreToolStripMenuItem, GageToolStripMenuItem, JikiSuuGageToolStripMenuItem, JikiTenmetuToolStripMenuItem, StaffRollKazarigataToolStripMenuItem, ShotToolStripMenuItem, StopToolStripMenuItem})
        OptionToolStripMenuItem.Name = "OptionToolStripMenuItem"
        OptionToolStripMenuItem.Size = New Size(210, 24)
        OptionToolStripMenuItem.Text = "Option"
        '
        'ScoreToolStripMenuItem
        '
        ScoreToolStripMenuItem.CheckOnClick = True
        ScoreToolStripMenuItem.Name = "ScoreToolStripMenuItem"
        ScoreToolStripMenuItem.Size = New Size(227, 26)
        ScoreToolStripMenuItem.Text = "Score"
        '
        'GageToolStripMenuItem
        '
        GageToolStripMenuItem.CheckOnClick = True
        GageToolStripMenuItem.Name = "GageToolStripMenuItem"
        GageToolStripMenuItem.Size = New Size(227, 26)
        GageToolStripMenuItem.Text = "Gage"
        '
        'JikiSuuGageToolStripMenuItem
        '
        JikiSuuGageToolStripMenuItem.CheckOnClick = True
        JikiSuuGageToolStripMenuItem.Name = "JikiSuuGageToolStripMenuItem"
        JikiSuuGageToolStripMenuItem.Size = New Size(227, 26)
        JikiSuuGageToolStripMenuItem.Text = "Jiki Suu Gage"
        '
        'JikiTenmetuToolStripMenuItem
        '
        JikiTenmetuToolStripMenuItem.CheckOnClick = True
        JikiTenmetuToolStripMenuItem.Name = "JikiTenmetuToolStripMenuItem"
        JikiTenmetuToolStripMenuItem.Size = New Size(227, 26)
        JikiTenmetuToolStripMenuItem.Text = "Jiki Tenmetu"
        '
        'StaffRollKazarigataToolStripMenuItem
        '
        StaffRollKazarigataToolStripMenuItem.CheckOnClick = True
        StaffRollKazarigataToolStripMenuItem.Name = "StaffRollKazarigataToolStripMenuItem"
        StaffRollKazarigataToolStripMenuItem.Size = New Size(227, 26)
        StaffRollKazarigataToolStripMenuItem.Text = "Staff Roll Kazarigata"
        '
        'ShotToolStripMenuItem
        '
        ShotToolStripMenuItem.CheckOnClick = True
        ShotToolStripMenuItem.Name = "ShotToolStripMenuItem"
        ShotToolStripMenuItem.Size = New Size(227, 26)
        ShotToolStripMenuItem.Text = "Shot"
        '
        'StopToolStripMenuItem
        '
        StopToolStripMenuItem.CheckOnClick = True
        StopToolStripMenuItem.Name = "StopToolStripMenuItem"
        StopToolStripMenuItem.Size = New Size(227, 26)
        StopToolStripMenuItem.Text = "Stop"
        '
        'BackToolStripMenuItem
        '
        BackToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {BackNo1ToolStripMenuItem, BackNo2ToolStripMenuItem, BackNo3ToolStripMenuItem, BackNo4ToolStripMenuItem, BackNo5ToolStripMenuItem, BackNo6ToolStripMenuItem, BackNo7ToolStripMenuItem})
        BackToolStripMenuItem.Name = "BackToolStripMenuItem"
        BackToolStripMenuItem.Size = New Size(210, 24)
        BackToolStripMenuItem.Text = "Back"
        '
        'BackNo1ToolStripMenuItem
        '
        BackNo1ToolStripMenuItem.CheckOnClick = True
        BackNo1ToolStripMenuItem.Name = "BackNo1ToolStripMenuItem"
        BackNo1ToolStripMenuItem.Size = New Size(161, 26)
        BackNo1ToolStripMenuItem.Text = "Back_No 1"
        '
        'BackNo2ToolStripMenuItem
        '
        BackNo2ToolStripMenuItem.CheckOnClick = True
        BackNo2ToolStripMenuItem.Name = "BackNo2ToolStripMenuItem"
        BackNo2ToolStripMenuItem.Size = New Size(161, 26)
        BackNo2ToolStripMenuItem.Text = "Back_No 2"
        '
        'BackNo3ToolStripMenuItem
        '
        BackNo3ToolStripMenuItem.CheckOnClick = True
        BackNo3ToolStripMenuItem.Name = "BackNo3ToolStripMenuItem"
        BackNo3ToolStripMenuItem.Size = New Size(161, 26)
        BackNo3ToolStripMenuItem.Text = "Back_No 3"
        '
        'BackNo4ToolStripMenuItem
        '
        BackNo4ToolStripMenuItem.CheckOnClick = True
        BackNo4ToolStripMenuItem.Name = "BackNo4ToolStripMenuItem"
        BackNo4ToolStripMenuItem.Size = New Size(161, 26)
        BackNo4ToolStripMenuItem.Text = "Back_No 4"
        '
        'BackNo5ToolStripMenuItem
        '
        BackNo5ToolStripMenuItem.CheckOnClick = True
        BackNo5ToolStripMenuItem.Name = "BackNo5ToolStripMenuItem"
        BackNo5ToolStripMenuItem.Size = New Size(161, 26)
        BackNo5ToolStripMenuItem.Text = "Back_No 5"
        '
        'BackNo6ToolStripMenuItem
        '
        BackNo6ToolStripMenuItem.CheckOnClick = True
        BackNo6ToolStripMenuItem.Name = "BackNo6ToolStripMenuItem"
        BackNo6ToolStripMenuItem.Size = New Size(161, 26)
        BackNo6ToolStripMenuItem.Text = "Back_No 6"
        '
        'BackNo7ToolStripMenuItem
        '
        BackNo7ToolStripMenuItem.CheckOnClick = True
        BackNo7ToolStripMenuItem.Name = "BackNo7ToolStripMenuItem"
        BackNo7ToolStripMenuItem.Size = New Size(161, 26)
        BackNo7ToolStripMenuItem.Text = "Back_No 7"
        '
        'AutoPlayToolStripMenuItem
        '
        AutoPlayToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {AutoPlay1ToolStripMenuItem, AutoPlay2ToolStripMenuItem, AutoPlay3ToolStripMenuItem, AutoPlayOffToolStripMenuItem})
        AutoPlayToolStripMenuItem.Name = "AutoPlayToolStripMenuItem"
        AutoPlayToolStripMenuItem.Size = New Size(210, 24)
        AutoPlayToolStripMenuItem.Text = "AutoPlay"
        '
        'AutoPlay1ToolStripMenuItem
        '
        AutoPlay1ToolStripMenuItem.CheckOnClick = True
        AutoPlay1ToolStripMenuItem.Name = "AutoPlay1ToolStripMenuItem"
        AutoPlay1ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay1ToolStripMenuItem.Text = "Auto Play 1"
        '
        'AutoPlay2ToolStripMenuItem
        '
        AutoPlay2ToolStripMenuItem.CheckOnClick = True
        AutoPlay2ToolStripMenuItem.Name = "AutoPlay2ToolStripMenuItem"
        AutoPlay2ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay2ToolStripMenuItem.Text = "Auto Play 2"
        '
        'AutoPlay3ToolStripMenuItem
        '
        AutoPlay3ToolStripMenuItem.CheckOnClick = True
        AutoPlay3ToolStripMenuItem.Name = "AutoPlay3ToolStripMenuItem"
        AutoPlay3ToolStripMenuItem.Size = New Size(224, 26)
        AutoPlay3ToolStripMenuItem.Text = "Auto Play 3"
        '
        'AutoPlayOffToolStripMenuItem
        '
        AutoPlayOffToolStripMenuItem.CheckOnClick = True
        AutoPlayOffToolStripMenuItem.Name = "AutoPlayOffToolStripMenuItem"
        AutoPlayOffToolStripMenuItem.Size = New Size(224, 26)
        AutoPlayOffToolStripMenuItem.Text = "Auto Play Off"
        '
        'AboutToolStripMenuItem
        '
        AboutToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {VersionNoToolStripMenuItem})
        AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        AboutToolStripMenuItem.Size = New Size(210, 24)
        AboutToolStripMenuItem.Text = "About"
        '
        'VersionNoToolStripMenuItem
        '
        VersionNoToolStripMenuItem.Name = "VersionNoToolStripMenuItem"
        VersionNoToolStripMenuItem.Size = New Size(164, 26)
        VersionNoToolStripMenuItem.Text = "Version No"
        '
        'Form1
        '
        AutoScaleDimensions = New SizeF(8F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1262, 673)
        Controls.Add(PicJiki1_3_Bld1_1_1)
        Controls.Add(PicJiki1_2_Bld1_1_1)
        Controls.Add(PicJiki1_1_Bld1_1_1)
        Controls.Add(PicTx1_GameOver02)
        Controls.Add(PicTx1_GameOver01)
        Controls.Add(PicTx1_GameOver00)
        Controls.Add(PicTx1_EndCd00)
        Controls.Add(PicTx1_CdCg00)
        Controls.Add(PicLayerCg14_3)
        Controls.Add(PicLayerCg14_2)
        Controls.Add(PicLayerCg14_1)
        Controls.Add(PicCdCg11)
        Controls.Add(PicCdCg10)
        Controls.Add(PicCdCg09)
        Controls.Add(PicCdCg08)
        Controls.Add(PicCdCg07)
        Controls.Add(PicCdCg06)
        Controls.Add(PicCdCg05)
        Controls.Add(PicCdCg04)
        Controls.Add(PicCdCg03)
        Controls.Add(PicCdCg02)
        Controls.Add(PicCdCg01)
        Controls.Add(PicCdCg00)
        Controls.Add(PicScoreBana0_0)
        Controls.Add(PicTx1_GoodLuck00)
        Controls.Add(PicTx1_CGOA00)
        Controls.Add(PicTx1_CGCA00)
        Controls.Add(PicTx1_ThankYou00)
        Controls.Add(PicTx1_GameClear00)
        Controls.Add(PicTx1_GameWarning00)
        Controls.Add(PicTx1_StageNo02)
        Controls.Add(PicTx1_GameStart00)
        Controls.Add(PicJiki03_Shot3_7_Stf00)
        Controls.Add(PicJiki03_Shot3_7)
        Controls.Add(PicJiki02_Shot2_7_Stf00)
        Controls.Add(PicJiki02_Shot2_7)
        Controls.Add(PicJiki01_Shot1_7_Stf00)
        Controls.Add(PicJiki01_Shot1_7)
        Controls.Add(PicJiki03_Shot3_6_Stf00)
        Controls.Add(PicJiki03_Shot3_6)
        Controls.Add(PicJiki02_Shot2_6_Stf00)
        Controls.Add(PicJiki02_Shot2_6)
        Controls.Add(PicJiki01_Shot1_6_Stf00)
        Controls.Add(PicJiki01_Shot1_6)
        Controls.Add(PicJiki03_Shot3_5_Stf00)
        Controls.Add(PicJiki03_Shot3_5)
        Controls.Add(PicJiki02_Shot2_5_Stf00)
        Controls.Add(PicJiki02_Shot2_5)
        Controls.Add(PicJiki01_Shot1_5_Stf00)
        Controls.Add(PicJiki01_Shot1_5)
        Controls.Add(PicJiki03_Shot3_4_Stf00)
        Controls.Add(PicJiki03_Shot3_4)
        Controls.Add(PicJiki02_Shot2_4_Stf00)
        Controls.Add(PicJiki02_Shot2_4)
        Controls.Add(PicJiki01_Shot1_4_Stf00)
        Controls.Add(PicJiki01_Shot1_4)
        Controls.Add(PicJiki03_Shot3_3_Stf00)
        Controls.Add(PicJiki03_Shot3_3)
        Controls.Add(PicJiki02_Shot2_3_Stf00)
        Controls.Add(PicJiki02_Shot2_3)
        Controls.Add(PicJiki01_Shot1_3_Stf00)
        Controls.Add(PicJiki01_Shot1_3)
        Controls.Add(PicJiki03_Shot3_2_Stf00)
        Controls.Add(PicJiki03_Shot3_2)
        Controls.Add(PicJiki02_Shot2_2_Stf00)
        Controls.Add(PicJiki02_Shot2_2)
        Controls.Add(PicJiki01_Shot1_2_Stf00)
        Controls.Add(PicJiki01_Shot1_2)
        Controls.Add(PicKz_Stf_3_0)
        Controls.Add(PicKz_Stf_2_0)
        Controls.Add(PicKz_Stf_1_0)
        Controls.Add(PicScoreBana0_1)
        Controls.Add(PicJikiSuu123)
        Controls.Add(PicBack2_0_0_Wd01)
        Controls.Add(PicBack2_0_0_Wu01)
        Controls.Add(PicBack2_0_0_Bou01)
        Controls.Add(PicBack4_0_0)
        Controls.Add(PicBack3_0_0)
        Controls.Add(PicSt2_Fbs2_7_Val01)
        Controls.Add(PicSt2_Fbs2_12_Val01)
        Controls.Add(PicSt2_Fbs2_0_Val01)
        Controls.Add(PicSt2_Fbs2_6_Val01)
        Controls.Add(PicSt2_Fbs2_4_Val01)
        Controls.Add(PicSt2_Fbs2_7_Val00)
        Controls.Add(PicSt2_Fbs2_6_Val00)
        Controls.Add(PicSt2_Fbs2_4_Val00)
        Controls.Add(PicSt2_Robo0_0_Val03)
        Controls.Add(PicSt2_Robo0_0_Val02)
        Controls.Add(PicSt2_Fbs2_12_Val00)
        Controls.Add(PicSt2_Fbs2_0_Val00)
        Controls.Add(PicSt2_Fbs2_8_Bkf00)
        Controls.Add(PicSt2_Fbs2_6_Bkf00)
        Controls.Add(PicSt2_Fbs2_5_Bkf00)
        Controls.Add(PicSt2_Fbs2_13_Bkf00)
        Controls.Add(PicSt2_Fbs2_13)
        Controls.Add(PicSt2_Fbs2_12)
        Controls.Add(PicSt2_Fbs2_11)
        Controls.Add(PicSt2_Fbs2_10)
        Controls.Add(PicSt2_Fbs2_9)
        Controls.Add(PicSt2_Fbs2_8)
        Controls.Add(PicSt2_Fbs2_7)
        Controls.Add(PicSt2_Fbs2_6)
        Controls.Add(PicSt2_Fbs2_5)
        Controls.Add(PicSt2_Fbs2_4)
        Controls.Add(PicSt2_Fbs2_3)
        Controls.Add(PicSt2_Fbs2_2)
        Controls.Add(PicSt2_Fbs2_1)
        Controls.Add(PicSt2_Fbs2_0)
        Controls.Add(PicSt2_Sfs2_3_Val01)
        Controls.Add(PicSt2_Sfs2_2_Val00)
        Controls.Add(PicSt2_Sfs2_1_Val02)
        Controls.Add(PicSt2_Sfs2_1_Val01)
        Controls.Add(PicSt2_Sfs2_1_Val00)
        Controls.Add(PicSt2_Sfs2_3_Val00)
        Controls.Add(PicSt2_Sfs2_0_Val00)
        Controls.Add(PicSt2_Sfs2_4_Val00)
        Controls.Add(PicSt2_Sfs2_5_Val00)
        Controls.Add(PicSt2_Sfs2_8_Val00)
        Controls.Add(PicSt2_Sfs2_1_Bkf00)
        Controls.Add(PicSt2_Sfs2_2_Op0_0_Val01)
        Controls.Add(PicSt2_Sfs2_1_Op1_0_Val00)
        Controls.Add(PicSt2_Sfs2_2_Op0_0_Val00)
        Controls.Add(PicSt2_Sfs2_9)
        Controls.Add(PicSt2_Sfs2_8)
        Controls.Add(PicSt2_Sfs2_7)
        Controls.Add(PicSt2_Sfs2_6)
        Controls.Add(PicSt2_Sfs2_5)
        Controls.Add(PicSt2_Sfs2_4)
        Controls.Add(PicSt2_Sfs2_3)
        Controls.Add(PicSt2_Sfs2_2)
        Controls.Add(PicSt2_Sfs2_1)
        Controls.Add(PicSt2_Sfs2_0)
        Controls.Add(PicSt2_Sfs2_0_Op1_0_Bkf00)
        Controls.Add(PicSt2_Sfs2_1_Op1_0)
        Controls.Add(PicSt2_Sfs2_0_Op1_0)
        Controls.Add(PicSt2_Sfs2_0_Op0_0_Bkf00)
        Controls.Add(PicSt2_Sfs2_2_Op0_0)
        Controls.Add(PicSt2_Sfs2_1_Op0_0)
        Controls.Add(PicSt2_Sfs2_0_Op0_0)
        Controls.Add(PicSt2_Robo0_2_Val01)
        Controls.Add(PicSt2_Sfs4_7_Val00)
        Controls.Add(PicSt2_Sfs4_5_Val00)
        Controls.Add(PicSt2_Sfs4_7_Bkf00)
        Controls.Add(PicSt2_Sfs4_6_Bkf00)
        Controls.Add(PicSt2_Sfs4_7)
        Controls.Add(PicSt2_Sfs4_6)
        Controls.Add(PicSt2_Sfs4_5)
        Controls.Add(PicSt2_Sfs4_4)
        Controls.Add(PicSt2_Sfs4_3)
        Controls.Add(PicSt2_Sfs4_2)
        Controls.Add(PicSt2_Sfs4_1)
        Controls.Add(PicSt2_Sfs4_0)
        Controls.Add(PicSt2_Sfs1_0_Op0_0_Val01)
        Controls.Add(PicSt2_Sfs1_5_Val01)
        Controls.Add(PicSt2_Sfs1_11_Val00)
        Controls.Add(PicSt2_Sfs1_0_Op0_0_Val00)
        Controls.Add(PicSt2_Sfs1_9_Val00)
        Controls.Add(PicSt2_Sfs1_6_Val00)
        Controls.Add(PicSt2_Sfs1_5_Val00)
        Controls.Add(PicSt2_Sfs1_10_Val00)
        Controls.Add(PicSt2_Sfs1_0_Op0_1_Val00)
        Controls.Add(PicSt2_Sfs1_1_Bkf00)
        Controls.Add(PicSt2_Sfs1_11)
        Controls.Add(PicSt2_Sfs1_10)
        Controls.Add(PicSt2_Sfs1_9)
        Controls.Add(PicSt2_Sfs1_8)
        Controls.Add(PicSt2_Sfs1_7)
        Controls.Add(PicSt2_Sfs1_6)
        Controls.Add(PicSt2_Sfs1_5)
        Controls.Add(PicSt2_Sfs1_4)
        Controls.Add(PicSt2_Sfs1_3)
        Controls.Add(PicSt2_Sfs1_2)
        Controls.Add(PicSt2_Sfs1_1)
        Controls.Add(PicSt2_Sfs1_0)
        Controls.Add(PicSt2_Sfs1_0_Op0_0_Bkf00)
        Controls.Add(PicSt2_Sfs1_0_Op0_1)
        Controls.Add(PicSt2_Sfs1_0_Op0_0)
        Controls.Add(PicSt2_Robo0_2_Val00)
        Controls.Add(PicSt2_Robo0_0_Val01)
        Controls.Add(PicSt2_Robo0_0_Val00)
        Controls.Add(PicSt2_Robo0_1_Bkf00)
        Controls.Add(PicSt2_Robo0_2)
        Controls.Add(PicSt2_Robo0_1)
        Controls.Add(PicSt2_Robo0_0)
        Controls.Add(PicSt2_Sfs0_2_Val01)
        Controls.Add(PicSt2_Sfs0_2_Val00)
        Controls.Add(PicSt2_Sfs0_1_Val00)
        Controls.Add(PicSt2_Sfs0_8_Val00)
        Controls.Add(PicSt2_Sfs0_0_Op0_0_Val02)
        Controls.Add(PicSt2_Sfs0_0_Op0_0_Val01)
        Controls.Add(PicSt2_Sfs0_0_Op0_0_Val00)
        Controls.Add(PicSt2_Sfs0_5_Val00)
        Controls.Add(PicSt2_Sfs0_3_Val00)
        Controls.Add(PicSt2_Sfs0_6_Val00)
        Controls.Add(PicSt2_Sfs0_7_Val00)
        Controls.Add(PicSt2_Sfs0_1_Bkf00)
        Controls.Add(PicSt2_Sfs0_0_Op0_0_Bkf00)
        Controls.Add(PicSt2_Sfs0_8)
        Controls.Add(PicSt2_Sfs0_7)
        Controls.Add(PicSt2_Sfs0_6)
        Controls.Add(PicSt2_Sfs0_4)
        Controls.Add(PicSt2_Sfs0_5)
        Controls.Add(PicSt2_Sfs0_3)
        Controls.Add(PicSt2_Sfs0_2)
        Controls.Add(PicSt2_Sfs0_1)
        Controls.Add(PicSt2_Sfs0_0)
        Controls.Add(PicSt2_Sfs0_0_Op0_0)
        Controls.Add(PicZak2y_Val05)
        Controls.Add(PicZak2y_Val04)
        Controls.Add(PicZak2y_Val03)
        Controls.Add(PicZak2y_Val02)
        Controls.Add(PicZak2y_Val01)
        Controls.Add(PicZak2y_Val00)
        Controls.Add(PicZak2y_Bkf00)
        Controls.Add(PicZak2y)
        Controls.Add(PicZak1y_Val05)
        Controls.Add(PicZak1y_Val04)
        Controls.Add(PicZak1y_Val03)
        Controls.Add(PicZak1y_Val02)
        Controls.Add(PicZak1y_Val01)
        Controls.Add(PicZak1y_Val00)
        Controls.Add(PicItem1_1)
        Controls.Add(PicHahenen_0_7)
        Controls.Add(PicMyshot1ygy)
        Controls.Add(PicZbak5bb)
        Controls.Add(PicZbak5b_s02)
        Controls.Add(PicZbak5b_y)
        Controls.Add(PicZbak5b)
        Controls.Add(PicZak1y_Bkf00)
        Controls.Add(PicZak1y)
        Controls.Add(PicJiki03_Shot3_1_Stf00)
        Controls.Add(PicJiki03_Shot3_1)
        Controls.Add(PicJiki02_Shot2_1_Stf00)
        Controls.Add(PicJiki02_Shot2_1)
        Controls.Add(PicJiki01_Shot1_1_Stf00)
        Controls.Add(PicJiki01_Shot1_1)
        Controls.Add(PicJiki03_Bkf01)
        Controls.Add(PicJiki02_Bkf01)
        Controls.Add(PicJiki01_Bkf01)
        Controls.Add(PicJiki03t)
        Controls.Add(PicJiki02t)
        Controls.Add(PicJiki01t)
        Controls.Add(PicJiki03)
        Controls.Add(PicJiki02)
        Controls.Add(PicJiki01)
        Controls.Add(PicBack2_0_0_Wd00)
        Controls.Add(PicBack2_0_0_Wu00)
        Controls.Add(PicBack2_0_0_Bou00)
        Controls.Add(PicBack2_0_0)
        Controls.Add(PicJikiSelect1_2)
        Controls.Add(PicJikiSelect1_1)
        Controls.Add(PicJikiSelect1_0)
        Controls.Add(PicTitleCg02)
        Controls.Add(PicTitleCg03)
        Controls.Add(PicTitleCg01)
        Controls.Add(PicTitleCg00)
        DoubleBuffered = True
        KeyPreview = True
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "LASER FLIGHT BATTLER SF RETRO SHOOTING GAME VB2022 FENNEFEN GAME WORLD -2STAGE TRIAL EDITION-"
        CType(PicTitleCg00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicTitleCg02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJikiSelect1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0_Bou00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0_Wu00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicBack2_0_0_Wd00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03t, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Bkf01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki01_Shot1_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki02_Shot2_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicJiki03_Shot3_1_Stf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b_y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5b_s02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZbak5bb, ComponentModel.ISupportInitialize).EndInit()
        CType(PicMyshot1ygy, ComponentModel.ISupportInitialize).EndInit()
        CType(PicHahenen_0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicItem1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak1y_Val05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val03, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val04, ComponentModel.ISupportInitialize).EndInit()
        CType(PicZak2y_Val05, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0_Op0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_8, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0_Op0_0_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_1_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_7_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_6_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_3_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_5_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0_Op0_0_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0_Op0_0_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_0_Op0_0_Val02, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_8_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs0_2_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_1_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_0_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_0_Val01, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Robo0_2_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_0_Op0_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_0_Op0_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_0_Op0_0_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_0, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_1, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_2, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_3, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_4, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_5, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_6, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_7, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_8, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_9, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_10, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_11, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_1_Bkf00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_0_Op0_1_Val00, ComponentModel.ISupportInitialize).EndInit()
        CType(PicSt2_Sfs1_10_Val00, ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
